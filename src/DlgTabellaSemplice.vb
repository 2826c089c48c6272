''' <summary>
''' Finestra comune delle tabelle di consultazione (le voci di un ID e una descrizione, più
''' eventuali altri campi), nello stile di DlgMarcheVeicolo: dgGrid elenca le righe, i campi sotto
''' la griglia le inseriscono e modificano, Elimina (o il tasto Canc) le cancella, e Scegli (o il
''' doppio clic) restituisce l'ID della riga in intElementoSel e chiude. Uscendo senza scegliere
''' intElementoSel torna 0. Ogni finestra derivata imposta nel costruttore la tabella (NomeTabella,
''' CampoID, CampoDescrizione), il filtro fisso (Filtro, senza WHERE), i valori scritti a ogni
''' inserimento (ValoriFissi) e i campi in più (AggiungiCampo); le sue regole stanno nei metodi
''' Overridable.
''' </summary>
Public Class DlgTabellaSemplice

    ''' <summary>Tabella SQL su cui lavora la finestra.</summary>
    Protected NomeTabella As String
    ''' <summary>Colonna chiave (IDENTITY) della tabella.</summary>
    Protected CampoID As String
    ''' <summary>Colonna scritta da txtDescrizione; è anche la colonna larga della griglia.</summary>
    Protected CampoDescrizione As String
    ''' <summary>Condizione fissa sulle righe (senza WHERE); vuota = tutte le righe.</summary>
    Protected Filtro As String
    ''' <summary>Ordinamento dell'elenco (senza ORDER BY).</summary>
    Protected OrdinaPer As String
    ''' <summary>
    ''' Stringa di connessione delle scritture; vuota = database dell'azienda corrente. Chi la
    ''' imposta legge l'elenco dallo stesso database (CaricaDati).
    ''' </summary>
    Protected StringaConnessione As String = ""
    ''' <summary>Colonna Boolean che una sola riga (entro il filtro) può avere a True.</summary>
    Protected CampoPredefinito As String
    ''' <summary>Colonne e valori scritti a ogni inserimento (azienda, tipo, nominativo...).</summary>
    Protected ReadOnly ValoriFissi As New Dictionary(Of String, Object)

    ''' <summary>ID della riga in modifica; 0 = nessuna riga, e Modifica/Elimina non fanno nulla.</summary>
    Protected intIDCorrente As Integer
    ''' <summary>True: Salva inserisce; False: Salva modifica la riga intIDCorrente.</summary>
    Protected Registra As Boolean = True
    ''' <summary>True solo dopo SelezionaVoce; alla chiusura decide se intElementoSel resta.</summary>
    Protected VoceSelezionata As Boolean

    Private ReadOnly Campi As New List(Of KeyValuePair(Of String, Control))
    Private ReadOnly ColonneInGriglia As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Private dtDati As DataTable

#Region "CONFIGURAZIONE"

    ''' <summary>Tabella, chiave, colonna della descrizione, filtro fisso (senza WHERE) e ordinamento.</summary>
    Protected Sub ImpostaTabella(ByVal tabella As String, ByVal colonnaID As String, ByVal colonnaDescrizione As String,
                                 Optional ByVal condizione As String = Nothing, Optional ByVal ordine As String = Nothing)
        NomeTabella = tabella
        CampoID = colonnaID
        CampoDescrizione = colonnaDescrizione
        Filtro = condizione
        OrdinaPer = If(ordine, colonnaDescrizione)
    End Sub

    ''' <summary>
    ''' Aggiunge sotto la griglia il controllo ctrl per la colonna: TextBox (testo o numero secondo
    ''' il tipo della colonna), CheckBox (bit), ComboBox (SelectedValue se ha ValueMember, altrimenti
    ''' il testo). Con inGriglia la colonna resta visibile nell'elenco.
    ''' </summary>
    Protected Sub AggiungiCampo(ByVal colonna As String, ByVal etichetta As String, ByVal ctrl As Control, Optional ByVal inGriglia As Boolean = True)
        Campi.Add(New KeyValuePair(Of String, Control)(colonna, ctrl))
        If inGriglia Then ColonneInGriglia(colonna) = etichetta
        AggiungiControllo(etichetta, ctrl)
    End Sub

    ''' <summary>Lascia visibile nell'elenco una colonna che non ha un campo (per esempio calcolata).</summary>
    Protected Sub MostraColonna(ByVal colonna As String, ByVal etichetta As String)
        ColonneInGriglia(colonna) = etichetta
    End Sub

    ''' <summary>
    ''' Mette un controllo (con la sua etichetta) in una nuova riga dei campi, senza legarlo a una
    ''' colonna.
    ''' </summary>
    Protected Sub AggiungiControllo(ByVal etichetta As String, ByVal ctrl As Control)
        tlpCampi.RowCount += 1
        tlpCampi.RowStyles.Add(New RowStyle(SizeType.AutoSize))
        Dim lbl As New Label With {.Text = etichetta, .AutoSize = True, .Anchor = AnchorStyles.Left}
        tlpCampi.Controls.Add(lbl, 0, tlpCampi.RowCount - 1)
        If TypeOf ctrl Is CheckBox OrElse TypeOf ctrl Is Button Then
            ctrl.Anchor = AnchorStyles.Left
        ElseIf ctrl.Dock = DockStyle.None Then
            ctrl.Anchor = AnchorStyles.Left Or AnchorStyles.Right
        End If
        tlpCampi.Controls.Add(ctrl, 1, tlpCampi.RowCount - 1)
        If TypeOf ctrl Is TextBox OrElse TypeOf ctrl Is ComboBox Then
            AddHandler ctrl.GotFocus, AddressOf Campo_GotFocus
            AddHandler ctrl.LostFocus, AddressOf Campo_LostFocus
        End If
    End Sub

    ''' <summary>
    ''' Toglie modifica, inserimento ed eliminazione: la finestra resta solo un elenco da cui
    ''' scegliere.
    ''' </summary>
    Protected Sub SoloScelta()
        tlpCampi.Visible = False
        btnNuovo.Visible = False
        btnInsert.Visible = False
        btnDel.Visible = False
    End Sub

#End Region

#Region "PUNTI DI ESTENSIONE"

    ''' <summary>Righe dell'elenco; le finestre che hanno la loro query nei moduli SQL la usano qui.</summary>
    Protected Overridable Function CaricaDati() As DataTable
        Dim strSQL As String = "SELECT * FROM " & NomeTabella & CondizioneWhere()
        If Len2(OrdinaPer) <> 0 Then strSQL &= " ORDER BY " & OrdinaPer
        Return PrimaTabella(cl._DataSet(strSQL, NomeTabella))
    End Function

    ''' <summary>ID restituito in intElementoSel per la riga; di norma la colonna chiave.</summary>
    Protected Overridable Function IDScelto(ByVal riga As DataRow) As Integer
        Return DbInteger(riga(CampoID))
    End Function

    ''' <summary>False impedisce un nuovo inserimento (per esempio oltre i limiti della versione demo).</summary>
    Protected Overridable Function InserimentoConsentito() As Boolean
        Return True
    End Function

    ''' <summary>Aggiunge o corregge le colonne calcolate prima di INSERT e UPDATE.</summary>
    Protected Overridable Sub CompletaValori(ByVal valori As Dictionary(Of String, Object))
    End Sub

    ''' <summary>False impedisce l'eliminazione della riga (la riga è usata altrove).</summary>
    Protected Overridable Function ConsentiEliminazione(ByVal intID As Integer) As Boolean
        Return True
    End Function

    ''' <summary>Dopo inserimento o modifica della riga intID.</summary>
    Protected Overridable Sub DopoRegistrazione(ByVal intID As Integer)
        If Len2(CampoPredefinito) = 0 Then Exit Sub
        If Not DbBoolean(ValoreCampo(CampoPredefinito)) Then Exit Sub
        ' Una sola riga predefinita: le altre (entro il filtro) tornano False.
        Dim strSQL As String = "UPDATE " & NomeTabella & " SET [" & CampoPredefinito & "] = @falso WHERE [" & CampoID & "] <> @id"
        If Len2(Filtro) <> 0 Then strSQL &= " AND (" & Filtro & ")"
        cl._ExecuteNonQueryParam(strSQL, New Dictionary(Of String, Object) From {{"@falso", False}, {"@id", intID}}, StringaConnessione)
    End Sub

    ''' <summary>Riempie i campi con la riga corrente.</summary>
    Protected Overridable Sub PopolaCampi(ByVal riga As DataRow)
        If Len2(CampoDescrizione) <> 0 Then txtDescrizione.Text = SafeText(riga(CampoDescrizione)).Trim
        For Each c In Campi
            If riga.Table.Columns.Contains(c.Key) Then ScriviValore(c.Value, riga(c.Key))
        Next
    End Sub

    ''' <summary>Svuota i campi per una nuova riga.</summary>
    Protected Overridable Sub PulisciCampi()
        txtDescrizione.Text = Nothing
        For Each c In Campi
            ScriviValore(c.Value, DBNull.Value)
        Next
    End Sub

#End Region

#Region "ELENCO"

    Private Sub DlgTabellaSemplice_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Icon = IconaProgramma()
    End Sub

    ''' <summary>
    ''' A ogni apertura (anche della stessa istanza, come le istanze predefinite di My.Forms) la
    ''' scelta precedente non vale più e l'elenco si rilegge.
    ''' </summary>
    Private Sub DlgTabellaSemplice_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Not Me.Visible Then Exit Sub
        VoceSelezionata = False
        VisTutto()
        If dgGrid.RowCount = 0 Then Nuovo()
    End Sub

    ''' <summary>Ricarica l'elenco dal database.</summary>
    Public Sub VisTutto()
        dtDati = CaricaDati()
        If dtDati Is Nothing Then dtDati = New DataTable
        dgGrid.DataSource = dtDati
        FormattaGriglia()
    End Sub

    Private Sub dgGrid_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles dgGrid.DataBindingComplete
        FormattaGriglia()
    End Sub

    ''' <summary>
    ''' Nell'elenco restano la descrizione e i campi aggiunti con inGriglia, con la loro etichetta;
    ''' chiave e altre colonne sono nascoste.
    ''' </summary>
    Private Sub FormattaGriglia()
        Dim ordine As Integer = 1
        For Each col As DataGridViewColumn In dgGrid.Columns
            Dim nome As String = col.DataPropertyName
            If Len2(CampoDescrizione) <> 0 AndAlso String.Equals(nome, CampoDescrizione, StringComparison.OrdinalIgnoreCase) Then
                col.Visible = True
                col.HeaderText = lblDescrizione.Text
                col.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                col.DisplayIndex = 0
            ElseIf ColonneInGriglia.ContainsKey(nome) Then
                col.Visible = True
                col.HeaderText = ColonneInGriglia(nome)
                col.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                If col.ValueType Is GetType(Decimal) Then col.DefaultCellStyle.Format = "0.######"
            Else
                col.Visible = False
                col.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            End If
        Next
        For Each nome As String In ColonneInGriglia.Keys
            If dgGrid.Columns.Contains(nome) Then
                dgGrid.Columns(nome).DisplayIndex = Math.Min(ordine, dgGrid.Columns.Count - 1)
                ordine += 1
            End If
        Next
    End Sub

    ''' <summary>La riga corrente passa nei campi e Salva diventa Modifica.</summary>
    Private Sub CaricaRiga(ByVal numRiga As Integer)
        If numRiga < 0 OrElse numRiga >= dgGrid.RowCount Then Exit Sub
        Dim drv As DataRowView = TryCast(dgGrid.Rows(numRiga).DataBoundItem, DataRowView)
        If drv Is Nothing Then Exit Sub
        intIDCorrente = DbInteger(drv.Row(CampoID))
        intElementoSel = IDScelto(drv.Row)
        PopolaCampi(drv.Row)
        btnInsert.Text = "Modifica"
        Registra = False
    End Sub

    Private Sub dgGrid_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgGrid.RowEnter
        CaricaRiga(e.RowIndex)
    End Sub

    ''' <summary>Un clic sulla riga già corrente (dopo Nuovo) la rimette in modifica.</summary>
    Private Sub dgGrid_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgGrid.CellClick
        If Registra Then CaricaRiga(e.RowIndex)
    End Sub

    ''' <summary>Rende corrente la riga con la chiave intID, se è nell'elenco.</summary>
    Protected Sub SelezionaID(ByVal intID As Integer)
        For Each r As DataGridViewRow In dgGrid.Rows
            Dim drv As DataRowView = TryCast(r.DataBoundItem, DataRowView)
            If drv IsNot Nothing AndAlso DbInteger(drv.Row(CampoID)) = intID Then
                For Each col As DataGridViewColumn In dgGrid.Columns
                    If col.Visible Then
                        dgGrid.CurrentCell = r.Cells(col.Index)
                        Exit For
                    End If
                Next
                CaricaRiga(r.Index)
                Exit Sub
            End If
        Next
        Nuovo()
    End Sub

    ''' <summary>Riga corrente della griglia, o Nothing con l'elenco vuoto.</summary>
    Protected Function RigaCorrente() As DataRow
        If dgGrid.CurrentRow Is Nothing Then Return Nothing
        Dim drv As DataRowView = TryCast(dgGrid.CurrentRow.DataBoundItem, DataRowView)
        If drv Is Nothing Then Return Nothing
        Return drv.Row
    End Function

#End Region

#Region "INSERIMENTO, MODIFICA, ELIMINAZIONE"

    ''' <summary>Predispone l'inserimento di una nuova riga.</summary>
    Public Sub Nuovo()
        Registra = True
        btnInsert.Text = "Salva"
        intIDCorrente = 0
        PulisciCampi()
        If txtDescrizione.CanFocus Then txtDescrizione.Focus()
    End Sub

    ''' <summary>
    ''' Inserisce (Registra) o, confermato, modifica la riga; poi ricarica l'elenco e ci rimette la
    ''' riga salvata come corrente, così Scegli la restituisce subito.
    ''' </summary>
    Public Sub InserisciModificaRiga()
        Dim intID As Integer
        If Registra Then
            If Not InserimentoConsentito() Then Exit Sub
            intID = Inserisci()
        Else
            If intIDCorrente = 0 Then Exit Sub
            If MessageBox.Show("Vuoi Modificare la riga corrente?", "conferma Modifica", MessageBoxButtons.YesNo) <> DialogResult.Yes Then Exit Sub
            intID = intIDCorrente
            Modifica(intID)
        End If
        If intID <> 0 Then DopoRegistrazione(intID)
        VisTutto()
        SelezionaID(intID)
    End Sub

    ''' <summary>Valori dei campi per colonna (descrizione compresa).</summary>
    Protected Function ValoriDaCampi() As Dictionary(Of String, Object)
        Dim valori As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        If Len2(CampoDescrizione) <> 0 Then valori(CampoDescrizione) = Trim(txtDescrizione.Text)
        For Each c In Campi
            valori(c.Key) = LeggiValore(c.Key, c.Value)
        Next
        CompletaValori(valori)
        Return valori
    End Function

    ''' <summary>Valore attuale del campo legato alla colonna.</summary>
    Protected Function ValoreCampo(ByVal colonna As String) As Object
        For Each c In Campi
            If String.Equals(c.Key, colonna, StringComparison.OrdinalIgnoreCase) Then Return LeggiValore(c.Key, c.Value)
        Next
        Return Nothing
    End Function

    ''' <summary>Inserisce la riga e ne restituisce la chiave (la più alta entro il filtro).</summary>
    Protected Overridable Function Inserisci() As Integer
        Dim valori As Dictionary(Of String, Object) = ValoriDaCampi()
        For Each fisso In ValoriFissi
            valori(fisso.Key) = fisso.Value
        Next
        Dim colonne As New List(Of String)
        Dim nomiPar As New List(Of String)
        Dim parametri As New Dictionary(Of String, Object)
        For Each v In valori
            colonne.Add("[" & v.Key & "]")
            nomiPar.Add("@p" & parametri.Count)
            parametri.Add("@p" & parametri.Count, If(v.Value, DBNull.Value))
        Next
        cl._ExecuteNonQueryParam("INSERT INTO " & NomeTabella & " (" & String.Join(", ", colonne) & ") VALUES (" & String.Join(", ", nomiPar) & ")", parametri, StringaConnessione)
        Return UltimoID()
    End Function

    ''' <summary>Chiave più alta entro il filtro: quella della riga appena inserita.</summary>
    Protected Function UltimoID() As Integer
        Return cl._sqlScalar_int("SELECT MAX([" & CampoID & "]) FROM " & NomeTabella & CondizioneWhere(), StringaConnessione)
    End Function

    ''' <summary>Riscrive le colonne dei campi nella riga intID.</summary>
    Protected Overridable Sub Modifica(ByVal intID As Integer)
        Dim assegnazioni As New List(Of String)
        Dim parametri As New Dictionary(Of String, Object)
        For Each v In ValoriDaCampi()
            assegnazioni.Add("[" & v.Key & "] = @p" & parametri.Count)
            parametri.Add("@p" & parametri.Count, If(v.Value, DBNull.Value))
        Next
        parametri.Add("@id", intID)
        cl._ExecuteNonQueryParam("UPDATE " & NomeTabella & " SET " & String.Join(", ", assegnazioni) & " WHERE [" & CampoID & "] = @id", parametri, StringaConnessione)
    End Sub

    ''' <summary>Cancella la riga intID.</summary>
    Protected Overridable Sub Elimina(ByVal intID As Integer)
        cl._ExecuteNonQueryParam("DELETE FROM " & NomeTabella & " WHERE [" & CampoID & "] = @id", New Dictionary(Of String, Object) From {{"@id", intID}}, StringaConnessione)
    End Sub

    ''' <summary>Dal tasto Canc e da Elimina: chiede conferma e cancella la riga corrente.</summary>
    Public Sub EliminaRigaCorrente()
        If intIDCorrente = 0 OrElse Not btnDel.Visible Then Exit Sub
        If MessageBox.Show("Vuoi eliminare il record corrente?", "Conferma eliminazione", MessageBoxButtons.YesNo) <> DialogResult.Yes Then Exit Sub
        If Not ConsentiEliminazione(intIDCorrente) Then Exit Sub
        Elimina(intIDCorrente)
        intElementoSel = 0
        VisTutto()
        Nuovo()
    End Sub

#End Region

#Region "VALORI DEI CAMPI"

    Private Function TipoColonna(ByVal colonna As String) As Type
        If dtDati IsNot Nothing AndAlso dtDati.Columns.Contains(colonna) Then Return dtDati.Columns(colonna).DataType
        Return GetType(String)
    End Function

    Private Shared Function TipoNumerico(ByVal tipo As Type) As Boolean
        Return tipo Is GetType(Integer) OrElse tipo Is GetType(Decimal) OrElse tipo Is GetType(Double) OrElse
               tipo Is GetType(Single) OrElse tipo Is GetType(Long) OrElse tipo Is GetType(Short) OrElse tipo Is GetType(Byte)
    End Function

    Private Shared Function ComboConValori(ByVal ctrl As Control) As ComboBox
        Dim cmb As ComboBox = TryCast(ctrl, ComboBox)
        If cmb IsNot Nothing AndAlso cmb.DataSource IsNot Nothing AndAlso Len2(cmb.ValueMember) <> 0 Then Return cmb
        Return Nothing
    End Function

    ''' <summary>Valore del controllo convertito nel tipo della colonna; testo vuoto su un numero = 0.</summary>
    Protected Function LeggiValore(ByVal colonna As String, ByVal ctrl As Control) As Object
        If TypeOf ctrl Is CheckBox Then Return DirectCast(ctrl, CheckBox).Checked
        Dim tipo As Type = TipoColonna(colonna)
        Dim cmb As ComboBox = ComboConValori(ctrl)
        If cmb IsNot Nothing Then
            If cmb.SelectedIndex < 0 OrElse cmb.SelectedValue Is Nothing Then
                If TipoNumerico(tipo) Then Return Convert.ChangeType(0, tipo)
                Return DBNull.Value
            End If
            Return cmb.SelectedValue
        End If
        Dim testo As String = Trim(ctrl.Text)
        If Not TipoNumerico(tipo) Then Return testo
        If testo.Length = 0 Then Return Convert.ChangeType(0, tipo)
        Return Convert.ChangeType(Decimal.Parse(testo), tipo)
    End Function

    ''' <summary>Mostra il valore della colonna nel controllo.</summary>
    Protected Sub ScriviValore(ByVal ctrl As Control, ByVal valore As Object)
        If TypeOf ctrl Is CheckBox Then
            DirectCast(ctrl, CheckBox).Checked = DbBoolean(valore)
        ElseIf ComboConValori(ctrl) IsNot Nothing Then
            Dim cmb As ComboBox = ComboConValori(ctrl)
            Dim strValore As String = SafeText(valore).Trim
            cmb.SelectedIndex = -1
            If strValore.Length = 0 Then Exit Sub
            For i As Integer = 0 To cmb.Items.Count - 1
                Dim drv As DataRowView = TryCast(cmb.Items(i), DataRowView)
                If drv IsNot Nothing AndAlso SafeText(drv(cmb.ValueMember)).Trim = strValore Then
                    cmb.SelectedIndex = i
                    Exit For
                End If
            Next
        ElseIf TypeOf valore Is Decimal Then
            ctrl.Text = DirectCast(valore, Decimal).ToString("0.######")
        Else
            ctrl.Text = SafeText(valore).Trim
        End If
    End Sub

    ''' <summary>Descrizione obbligatoria e numeri leggibili nei campi numerici.</summary>
    Private Function CampiValidi() As Boolean
        If Len2(CampoDescrizione) <> 0 AndAlso Len2(Trim(txtDescrizione.Text)) = 0 Then
            MessageBox.Show("ATTENZIONE: Inserire la " & lblDescrizione.Text & "!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtDescrizione.Focus()
            Return False
        End If
        For Each c In Campi
            If ComboConValori(c.Value) Is Nothing AndAlso (TypeOf c.Value Is TextBox OrElse TypeOf c.Value Is ComboBox) AndAlso TipoNumerico(TipoColonna(c.Key)) Then
                Dim testo As String = Trim(c.Value.Text)
                Dim numero As Decimal
                If testo.Length <> 0 AndAlso Not Decimal.TryParse(testo, numero) Then
                    MessageBox.Show("ATTENZIONE: valore non numerico in " & c.Key & "!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    c.Value.Focus()
                    Return False
                End If
            End If
        Next
        Return True
    End Function

    Private Function CondizioneWhere() As String
        If Len2(Filtro) = 0 Then Return ""
        Return " WHERE " & Filtro
    End Function

    ''' <summary>La prima tabella del DataSet; una tabella vuota se la query non ne ha restituite.</summary>
    Friend Shared Function PrimaTabella(ByVal ds As DataSet) As DataTable
        If ds Is Nothing OrElse ds.Tables.Count = 0 Then Return New DataTable
        Return ds.Tables(0)
    End Function

#End Region

#Region "SCELTA E USCITA"

    ''' <summary>
    ''' Restituisce in intElementoSel la riga corrente e chiude; con l'elenco vuoto resta aperta.
    ''' </summary>
    Public Overridable Sub SelezionaVoce()
        Dim riga As DataRow = RigaCorrente()
        If riga Is Nothing Then
            VoceSelezionata = False
            Exit Sub
        End If
        VoceSelezionata = True
        intElementoSel = IDScelto(riga)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>Uscendo senza una scelta intElementoSel torna 0.</summary>
    Private Sub DlgTabellaSemplice_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If VoceSelezionata = False Then intElementoSel = 0
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        SelezionaVoce()
    End Sub

    ''' <summary>
    ''' Il doppio clic sceglie anche quando Scegli è nascosto (per esempio ApriVettore nasconde
    ''' panAggInDoc, ma i documenti leggono il vettore scelto).
    ''' </summary>
    Private Sub dgGrid_DoubleClick(sender As Object, e As EventArgs) Handles dgGrid.DoubleClick
        SelezionaVoce()
    End Sub

    Private Sub dgGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles dgGrid.KeyDown
        If e.KeyCode = Keys.Delete Then EliminaRigaCorrente()
    End Sub

    Private Sub btnNuovo_Click(sender As Object, e As EventArgs) Handles btnNuovo.Click
        Nuovo()
    End Sub

    Private Sub btnInsert_Click(sender As Object, e As EventArgs) Handles btnInsert.Click
        If Not CampiValidi() Then Exit Sub
        InserisciModificaRiga()
    End Sub

    Private Sub btnDel_Click(sender As Object, e As EventArgs) Handles btnDel.Click
        EliminaRigaCorrente()
    End Sub

    Private Sub btnEsci_Click(sender As Object, e As EventArgs) Handles btnEsci.Click
        If VoceSelezionata = False Then intElementoSel = 0
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub txtDescrizione_GotFocus(sender As Object, e As EventArgs) Handles txtDescrizione.GotFocus
        YellowColor(txtDescrizione)
    End Sub

    Private Sub txtDescrizione_LostFocus(sender As Object, e As EventArgs) Handles txtDescrizione.LostFocus
        WhiteColor(txtDescrizione)
    End Sub

    Private Sub Campo_GotFocus(sender As Object, e As EventArgs)
        YellowColor(DirectCast(sender, Control))
    End Sub

    Private Sub Campo_LostFocus(sender As Object, e As EventArgs)
        WhiteColor(DirectCast(sender, Control))
    End Sub

#End Region

End Class
