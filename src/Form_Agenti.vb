''' <summary>
''' Anagrafica degli agenti di vendita: nominativi di ANAGRAFICA con TipoContatto 3. Oltre ai dati
''' anagrafici c'è la provvigione dell'agente (ANAGRAFICA.Provvigione, letta dai documenti con
''' SQL_RicavapercProvvAgente), le provvigioni per articolo (ARTICOLI_AGENTE) e l'elenco dei clienti
''' che hanno l'agente associato. I chiamanti eseguono PopolaComboBox e poi NuovoNominativo o
''' FIltraDatiAgente.
''' </summary>
Public Class Form_Agenti

    ''' <summary>
    ''' Every agent row is saved with this TipoContatto, and the same value filters the navigation
    ''' list, the duplicate-code check and the search form, so all of them see the same set of
    ''' agents.
    ''' </summary>
    Const TIPO_CONTATTO_AGENTE As Integer = 3

    ''' <summary>
    ''' Current agent row. NuovaRigaAnagrafica gives it for a new agent, and RigaAnagrafica gives it
    ''' after a load or save. IDAgente, MostraRiga and SalvaAgente all read it, so it must be set
    ''' before any of them runs.
    ''' </summary>
    Dim rigaAgente As DataRow
    ''' <summary>
    ''' IDs of the current company's agents in DescrizioneNominativo order. CaricaElencoNavigazione
    ''' rebuilds the list after every load, save and new.
    ''' </summary>
    Dim lstIDAgenti As New List(Of Integer)
    ''' <summary>
    ''' Index of the current agent in lstIDAgenti, or -1 when the agent is not in it, as with a new
    ''' unsaved one.
    ''' </summary>
    Dim intPosizione As Integer = -1

    Private Sub Form_Agenti_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = IconaProgramma()
    End Sub

    ReadOnly Property IDAgente As Integer
        Get
            ' An ID of 0 means no stored agent. SalvaAgente then inserts, the article button
            ' refuses, delete does nothing and the customer query matches no rows.
            If rigaAgente Is Nothing Then Return 0
            Return DbInteger(rigaAgente("IDAnagrafica"))
        End Get
    End Property

    Public Sub PopolaComboBox()
        cmbTipologiaSoggetto.DataSource = cl._DataSet("SELECT IDTipologia, Descrizione FROM Tab_TipologiaSoggetto ORDER BY Descrizione", "Tab_TipologiaSoggetto").Tables(0)
        cmbTipologiaSoggetto.DisplayMember = "Descrizione"
        cmbTipologiaSoggetto.ValueMember = "IDTipologia"
        ' With no type chosen, a row whose IDTipologia is 0 and an empty combo look the same. This
        ' must run before MostraRiga, which sets SelectedValue against this data source.
        cmbTipologiaSoggetto.SelectedIndex = -1
    End Sub

    ''' <summary>Maschera vuota per un nuovo agente.</summary>
    Public Sub NuovoNominativo()
        rigaAgente = NuovaRigaAnagrafica(TIPO_CONTATTO_AGENTE)
        ' MostraRiga fills every field from the blank row first. The nation and commission
        ' defaults that follow must come after it, or the row's empty values would overwrite them.
        MostraRiga()
        txtNazione.Text = Trim(SQL_DescrizioneInTab_CodiciISOStati("WHERE CodISO = 'IT'"))
        txtProvvigione.Text = FormatNumber(0, 2)
        btnSalva.Text = "Salva"
        CaricaElencoNavigazione()
        ' Clears the position box even though CaricaElencoNavigazione has just filled it.
        txtPosRec.Text = Nothing
        txtRagSociale.Focus()
    End Sub

    ''' <summary>Mostra l'agente intIDAgente.</summary>
    Public Sub FIltraDatiAgente(ByVal intIDAgente As Integer)
        Dim r As DataRow = RigaAnagrafica(intIDAgente)
        ' An ID that is not found leaves the previous agent and rigaAgente untouched.
        If r Is Nothing Then
            MessageBoxAutoClose.Show("Agente non trovato!", "attenzione")
            Exit Sub
        End If
        rigaAgente = r
        MostraRiga()
        btnSalva.Text = "Modifica"
        CaricaElencoNavigazione()
    End Sub

    ''' <summary>Campi della maschera dalla riga corrente; griglie dell'agente.</summary>
    Sub MostraRiga()
        Dim r As DataRow = rigaAgente
        ' ID 57 shows "ID 57"; ID 0 shows nothing.
        lblIDAgente.Text = If(IDAgente = 0, "", "ID " & IDAgente)
        txtCodice.Text = SafeText(r("Codice"))
        txtRagSociale.Text = SafeText(r("RagSociale"))
        txtCognome.Text = SafeText(r("Cognome"))
        txtNome.Text = SafeText(r("Nome"))
        txtDataNascita.Text = SafeText(r("DataDiNascita"))
        txtLuogoNascita.Text = SafeText(r("ComuneNascita"))
        txtCodiceFiscale.Text = SafeText(r("CodiceFiscale"))
        txtPiva.Text = SafeText(r("Piva"))
        txtIndirizzo.Text = SafeText(r("Indirizzo"))
        txtCap.Text = SafeText(r("Cap"))
        txtCitta.Text = SafeText(r("Città"))
        txtProvincia.Text = SafeText(r("Provincia"))
        txtNazione.Text = SafeText(r("Nazione"))
        txtTelefono.Text = SafeText(r("Telefono"))
        txtCellulare.Text = SafeText(r("Cellulare"))
        txtEmail.Text = SafeText(r("Email"))
        txtPEC.Text = SafeText(r("PEC"))
        txtIBAN.Text = SafeText(r("IBAN"))
        txtNote.Text = SafeText(r("Note"))
        ' Two decimals in the current regional format, so a commission of 5 shows as "5,00" or
        ' "5.00".
        txtProvvigione.Text = FormatNumber(DbDecimal(r("Provvigione")), 2)
        chkDisabilitato.Checked = DbBoolean(r("bitDisabilita"))
        ' Type 0 means none, so the selection is cleared instead of searching for value 0.
        If DbInteger(r("IDTipologia")) = 0 Then cmbTipologiaSoggetto.SelectedIndex = -1 Else cmbTipologiaSoggetto.SelectedValue = DbInteger(r("IDTipologia"))
        ' Both grids reload for every row shown, a blank new agent included.
        FiltraArticoliAgente()
        FiltraClientiAgente()
    End Sub

    Sub FiltraArticoliAgente()
        ' The inner join leaves out commission rows whose article is missing from ARTICOLI. G.ID
        ' is the key that removal and cell editing read back through colID.
        dgArticoliAgente.DataSource = cl._DataSet("SELECT G.ID, G.IDArticolo, A.CodiceArticolo, A.Descrizione, G.percProvv FROM ARTICOLI_AGENTE G " &
                                                  "INNER JOIN ARTICOLI A ON A.IDArticolo = G.IDArticolo WHERE G.IDAgente = '" & IDAgente & "' ORDER BY A.Descrizione", "ARTICOLI_AGENTE").Tables(0)
    End Sub

    Sub FiltraClientiAgente()
        ' The IDAgenteAssociato <> 0 condition makes a new agent (ID 0) list no customers, instead
        ' of every customer that has no agent.
        dgClienti.DataSource = cl._DataSet("SELECT IDAnagrafica, DescrizioneNominativo, Città FROM ANAGRAFICA WHERE IDAgenteAssociato = '" & IDAgente &
                                           "' AND IDAgenteAssociato <> 0 ORDER BY DescrizioneNominativo", "ANAGRAFICA").Tables(0)
    End Sub

#Region "Salvataggio ed eliminazione"

    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click
        SalvaAgente()
    End Sub

    ''' <summary>Registra il nuovo agente o salva le modifiche; True se è stato scritto.</summary>
    Function SalvaAgente() As Boolean
        ' An empty description stops the save before the demo limit or code checks run.
        Dim strDescrizione As String = DescrizioneDaCampi(txtRagSociale.Text, txtCognome.Text, txtNome.Text)
        If Len2(strDescrizione) = 0 Then
            MessageBoxAutoClose.Show("Inserire la ragione sociale o cognome e nome", "Attenzione")
            txtRagSociale.Focus()
            Return False
        End If
        ' Taken before the write, because after ScriviRigaAnagrafica the ID is no longer 0 and the
        ' closing message would always say "Modifica".
        Dim bitNuovo As Boolean = (IDAgente = 0)
        If bitNuovo AndAlso LimiteMaxInserimentoSuperatoAnagrafica() Then
            MessageBox.Show("Hai superato il limite massimo di inserimento per la versione DEMO", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        ' When editing, the agent's own ID is passed, so its current code does not count as a
        ' duplicate. A new agent passes Nothing.
        If SQL_VerEsistenzaCodAnagrafica(Trim(txtCodice.Text), TIPO_CONTATTO_AGENTE, If(bitNuovo, Nothing, CStr(IDAgente))) Then
            MessageBoxAutoClose.Show("Codice agente esistente!", "attenzione")
            txtCodice.Focus()
            Return False
        End If

        Dim r As DataRow = rigaAgente
        r("Codice") = Trim(txtCodice.Text)
        r("DescrizioneNominativo") = strDescrizione
        r("RagSociale") = Trim(txtRagSociale.Text)
        r("Cognome") = Trim(txtCognome.Text)
        r("Nome") = Trim(txtNome.Text)
        r("DataDiNascita") = Trim(txtDataNascita.Text)
        r("ComuneNascita") = Trim(txtLuogoNascita.Text)
        r("CodiceFiscale") = Trim(txtCodiceFiscale.Text)
        r("Piva") = Trim(txtPiva.Text)
        r("Indirizzo") = Trim(txtIndirizzo.Text)
        r("Cap") = Trim(txtCap.Text)
        r("Città") = Trim(txtCitta.Text)
        r("Provincia") = Trim(txtProvincia.Text)
        r("Nazione") = Trim(txtNazione.Text)
        r("Telefono") = Trim(txtTelefono.Text)
        r("Cellulare") = Trim(txtCellulare.Text)
        r("Email") = Trim(txtEmail.Text)
        r("PEC") = Trim(txtPEC.Text)
        r("IBAN") = Trim(txtIBAN.Text)
        ' Unlike the other text fields, the notes are saved without trimming.
        r("Note") = txtNote.Text
        ' Stored as Single, so a typed commission keeps only Single precision.
        r("Provvigione") = CSng(DbDecimal(txtProvvigione.Text))
        r("bitDisabilita") = chkDisabilitato.Checked
        r("IDTipologia") = DbInteger(cmbTipologiaSoggetto.SelectedValue)
        ' TipoContatto is forced on every save, so the row is always stored as an agent.
        r("TipoContatto") = TIPO_CONTATTO_AGENTE

        Try
            Cursor = Cursors.WaitCursor
            ' If the write throws, Finally restores the cursor and the exception goes up, skipping
            ' the message and the refresh.
            Dim intID As Integer = ScriviRigaAnagrafica(r)
            ' Reloading by the returned ID means that after a first save rigaAgente carries the
            ' new ID. Later saves then take the edit path.
            rigaAgente = RigaAnagrafica(intID)
        Finally
            Cursor = Cursors.Default
        End Try
        MessageBoxAutoClose.Show(If(bitNuovo, "Registrazione agente effettuata!", "Modifica agente effettuata!"), "info")
        MostraRiga()
        btnSalva.Text = "Modifica"
        ' Rebuilt so that a newly inserted agent appears in the list and gets its position.
        CaricaElencoNavigazione()
        Return True
    End Function

    Private Sub btnNuovo_Click(sender As Object, e As EventArgs) Handles btnNuovo.Click
        NuovoNominativo()
    End Sub

    ''' <summary>Non si elimina un agente presente in documenti o pagamenti o associato a clienti.</summary>
    Private Sub btnElimina_Click(sender As Object, e As EventArgs) Handles btnElimina.Click
        If IDAgente = 0 Then Exit Sub
        If SQL_ConsentiEliminAnagrafica(IDAgente) = False Then Exit Sub
        ' The customer test counts the rows of dgClienti, so it relies on FiltraClientiAgente
        ' having run for this agent, as MostraRiga does. Or evaluates both sides, so the document
        ' count always runs.
        If cl._sqlScalar_int("SELECT COUNT(*) FROM TabDocumenti WHERE IDAgente = '" & IDAgente & "'", Nothing) > 0 Or dgClienti.RowCount > 0 Then
            MessageBox.Show("L'agente è presente in documenti o è associato a clienti.", " ATTENZIONE Impossibile Eliminare ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Exit Sub
        End If
        If MessageBox.Show("Vuoi eliminare l'agente corrente?" & vbNewLine & SafeText(rigaAgente("DescrizioneNominativo")), "Conferma eliminazione",
                           MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        ' Commission rows for the agent are deleted before the contact itself. NuovoNominativo
        ' then clears the form and rebuilds the list without the deleted agent.
        cl._sql_comando("DELETE FROM ARTICOLI_AGENTE WHERE IDAgente = '" & IDAgente & "'")
        SQL_ProcEliminazioneNominativo(IDAgente)
        NuovoNominativo()
    End Sub

#End Region

#Region "Provvigioni per articolo"

    Private Sub btnAggiungiArticolo_Click(sender As Object, e As EventArgs) Handles btnAggiungiArticolo.Click
        If IDAgente = 0 Then
            MessageBoxAutoClose.Show("Registrare prima l'agente", "Attenzione")
            Exit Sub
        End If
        Dim intIDArt As Integer = CercaArticolo(Me, txtCercaArticolo.Text)
        If intIDArt = 0 Then Exit Sub
        ' One parameter set serves both the update and the insert. Adding an article that is
        ' already listed overwrites its percentage rather than adding a second row.
        Dim parametri As New Dictionary(Of String, Object) From {{"@IDArticolo", intIDArt}, {"@IDAgente", IDAgente}, {"@percProvv", DbDecimal(txtPercArticolo.Text)}}
        If cl._sqlScalar_int("SELECT COUNT(*) FROM ARTICOLI_AGENTE WHERE IDAgente = '" & IDAgente & "' AND IDArticolo = '" & intIDArt & "'", Nothing) > 0 Then
            cl._ExecuteNonQueryParam("UPDATE ARTICOLI_AGENTE SET percProvv = @percProvv WHERE IDAgente = @IDAgente AND IDArticolo = @IDArticolo", parametri)
        Else
            cl._ExecuteNonQueryParam("INSERT INTO ARTICOLI_AGENTE (IDArticolo, IDAgente, percProvv) VALUES (@IDArticolo, @IDAgente, @percProvv)", parametri)
        End If
        txtCercaArticolo.Text = Nothing
        FiltraArticoliAgente()
    End Sub

    Private Sub btnRimuoviArticolo_Click(sender As Object, e As EventArgs) Handles btnRimuoviArticolo.Click
        If dgArticoliAgente.CurrentRow Is Nothing Then Exit Sub
        ' Removes by the row key, not by article, and then reloads the grid.
        cl._sql_comando("DELETE FROM ARTICOLI_AGENTE WHERE ID = '" & DbInteger(dgArticoliAgente.CurrentRow.Cells("colID").Value) & "'")
        FiltraArticoliAgente()
    End Sub

    Private Sub dgArticoliAgente_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgArticoliAgente.CellEndEdit
        ' Only edits to the commission column are saved, and each one is written at once. RowIndex
        ' -1 (header) is ignored.
        If e.RowIndex < 0 OrElse e.ColumnIndex <> colPercProvv.Index Then Exit Sub
        Dim riga As DataGridViewRow = dgArticoliAgente.Rows(e.RowIndex)
        cl._ExecuteNonQueryParam("UPDATE ARTICOLI_AGENTE SET percProvv = @percProvv WHERE ID = @ID",
                                 New Dictionary(Of String, Object) From {{"@percProvv", DbDecimal(riga.Cells("colPercProvv").Value)}, {"@ID", DbInteger(riga.Cells("colID").Value)}})
    End Sub

    ''' <summary>
    ''' Left empty so the grid shows no error dialog; a value that cannot convert is dropped without
    ''' notice.
    ''' </summary>
    Private Sub dgArticoliAgente_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgArticoliAgente.DataError
    End Sub

#End Region

#Region "Navigazione e ricerca"

    Sub CaricaElencoNavigazione()
        lstIDAgenti.Clear()
        ' Limited to agents of intIDAziendaCorrente.
        For Each r As DataRow In cl._DataSet("SELECT IDAnagrafica FROM ANAGRAFICA WHERE TipoContatto = '" & TIPO_CONTATTO_AGENTE & "' AND IDAzienda = '" & intIDAziendaCorrente &
                                             "' ORDER BY DescrizioneNominativo", "ANAGRAFICA").Tables(0).Rows
            lstIDAgenti.Add(DbInteger(r("IDAnagrafica")))
        Next
        intPosizione = lstIDAgenti.IndexOf(IDAgente)
        lblNumRec.Text = CStr(lstIDAgenti.Count)
        ' For the 3rd of 10 agents this shows "3 di 10". With -1 it stays blank.
        txtPosRec.Text = If(intPosizione < 0, Nothing, (intPosizione + 1) & " di " & lstIDAgenti.Count)
    End Sub

    Sub Naviga(ByVal intNuovaPosizione As Integer)
        If lstIDAgenti.Count = 0 Then Exit Sub
        ' The index is clamped into range. From the first agent, Previous stays on the first, and
        ' from the last, Next stays on the last. With intPosizione -1, Previous asks for -2 and
        ' Next for 0, and both load the first agent.
        FIltraDatiAgente(lstIDAgenti(Math.Min(Math.Max(intNuovaPosizione, 0), lstIDAgenti.Count - 1)))
    End Sub

    Private Sub btnFirst_Click(sender As Object, e As EventArgs) Handles btnFirst.Click
        Naviga(0)
    End Sub

    Private Sub btnPrevious_Click(sender As Object, e As EventArgs) Handles btnPrevious.Click
        Naviga(intPosizione - 1)
    End Sub

    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        Naviga(intPosizione + 1)
    End Sub

    Private Sub btnLast_Click(sender As Object, e As EventArgs) Handles btnLast.Click
        Naviga(lstIDAgenti.Count - 1)
    End Sub

    Private Sub btnCerca_Click(sender As Object, e As EventArgs) Handles btnCerca.Click
        Dim frm As New Form_RicercaNominativi
        frm.Visualizza(Me, 0, TIPO_CONTATTO_AGENTE)
        frm.ShowDialog()
        ' The choice is read from intElementoSel after the dialog closes. A value of 0 keeps the
        ' current agent.
        If intElementoSel <> 0 Then FIltraDatiAgente(intElementoSel)
    End Sub

    Private Sub btnCalcolaCF_Click(sender As Object, e As EventArgs) Handles btnCalcolaCF.Click
        GeneraCodFiscale(Me, txtNome.Text, txtCognome.Text, txtDataNascita.Text, txtLuogoNascita.Text)
    End Sub

#End Region

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Close()
    End Sub

End Class
