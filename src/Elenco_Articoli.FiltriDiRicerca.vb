Partial Public Class Elenco_Articoli
    Inherits System.Windows.Forms.Form

#Region "Filtri: combo e caselle di ricerca"

    ''' <summary>
    ''' Riavvia l'attesa di filtroTimer (400 ms): più modifiche ravvicinate danno un solo
    ''' FiltraRecord. Fermo finché il Load non ha finito (bitAvviaFiltro).
    ''' </summary>
    Private Sub AvviaFiltroRitardato()
        If bitAvviaFiltro = True Then
            filtroTimer.Stop()
            filtroTimer.Start()
        End If
    End Sub

    ''' <summary>
    ''' Categoria, marca articolo e marca veicolo filtrano sia scegliendo dall'elenco sia scrivendo.
    ''' </summary>
    Private Sub cmbFiltri_Changed(sender As Object, e As EventArgs) Handles cmbCategoria.SelectedIndexChanged, cmbCategoria.TextChanged,
                                                                            cmbMarcaArticolo.SelectedIndexChanged, cmbMarcaArticolo.TextChanged,
                                                                            cmbMarcaVeicolo.SelectedIndexChanged, cmbMarcaVeicolo.TextChanged
        AvviaFiltroRitardato()
    End Sub

    ''' <summary>
    ''' Con "Filtra in tempo reale" codice e descrizione filtrano mentre si scrive; altrimenti con
    ''' Invio (KeyDown). La scelta resta salvata per il form.
    ''' </summary>
    Private Sub chkFiltraInTempoReale_Click(sender As Object, e As EventArgs) Handles chkFiltraInTempoReale.Click
        _Agg_StatoCheckBox("chkFiltraInTempoReale", Me.Name, chkFiltraInTempoReale.Checked)
        If chkFiltraInTempoReale.Checked = True Then FiltraRecord()
    End Sub

    Private Sub txtCodArticolo_TextChanged(sender As Object, e As EventArgs) Handles txtCodArticolo.TextChanged
        If chkFiltraInTempoReale.Checked = True Then AvviaFiltroRitardato()
    End Sub

    ''' <summary>
    ''' Il segnaposto grigio "Ricerca..." non è un filtro: mostrarlo o toglierlo non rifiltra.
    ''' </summary>
    Private Sub txtDescrizione_TextChanged(sender As Object, e As EventArgs) Handles txtDescrizione.TextChanged
        If txtDescrizione.Text = "Ricerca..." OrElse txtDescrizione.ForeColor = Color.Gray Then Exit Sub
        If chkFiltraInTempoReale.Checked = True Then AvviaFiltroRitardato()
    End Sub

    ''' <summary>
    ''' Invio filtra subito; freccia giù passa alla griglia, come nel codice multiplo.
    ''' </summary>
    Private Sub txtRicerca_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodArticolo.KeyDown, txtDescrizione.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            filtroTimer.Stop()
            FiltraRecord()
        ElseIf e.KeyCode = Keys.Down Then
            dgArticolo.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Un clic nel codice o nella descrizione seleziona tutto il testo, così la nuova ricerca lo
    ''' sostituisce; trascinando col mouse si seleziona solo una parte.
    ''' </summary>
    Private Sub txtRicerca_MouseDown(sender As Object, e As MouseEventArgs) Handles txtCodArticolo.MouseDown, txtDescrizione.MouseDown
        SelezioneAlClic(sender, e, "MouseDown", drag)
    End Sub
    Private Sub txtRicerca_MouseMove(sender As Object, e As MouseEventArgs) Handles txtCodArticolo.MouseMove, txtDescrizione.MouseMove
        SelezioneAlClic(sender, e, "MouseMove", drag)
    End Sub
    Private Sub txtRicerca_MouseUp(sender As Object, e As MouseEventArgs) Handles txtCodArticolo.MouseUp, txtDescrizione.MouseUp
        SelezioneAlClic(sender, e, "MouseUp", drag)
    End Sub

    ''' <summary>
    ''' Il lettore di codici a barre chiude la lettura con Invio: il codice filtra subito.
    ''' </summary>
    Private Sub txtBarcode_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBarcode.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            FiltraRecord()
        End If
    End Sub

    ''' <summary>
    ''' Cancellato il codice a barre, l'elenco torna senza quel filtro.
    ''' </summary>
    Private Sub txtBarcode_KeyUp(sender As Object, e As KeyEventArgs) Handles txtBarcode.KeyUp
        If (e.KeyCode = Keys.Back OrElse e.KeyCode = Keys.Delete) AndAlso Len2(txtBarcode.Text) = 0 Then FiltraRecord()
    End Sub

#End Region

#Region "Colore dei campi col focus"

    ''' <summary>
    ''' Le caselle di ricerca diventano gialle col focus e tornano bianche uscendo. Il codice
    ''' articolo torna nero: FiltraRecord lo usa solo col testo nero, come la descrizione.
    ''' </summary>
    Private Sub CampoRicerca_GotFocus(sender As Object, e As EventArgs) Handles txtCodArticolo.GotFocus, txtDescrizione.GotFocus, txtBarcode.GotFocus,
                                                                             txtCodMultiplo.GotFocus, txtCercaXNominativo.GotFocus, cmbCategoria.GotFocus
        If sender Is txtCodArticolo Then txtCodArticolo.ForeColor = Color.Black
        YellowColor(sender)
    End Sub

    Private Sub CampoRicerca_LostFocus(sender As Object, e As EventArgs) Handles txtCodArticolo.LostFocus, txtDescrizione.LostFocus, txtBarcode.LostFocus,
                                                                              txtCodMultiplo.LostFocus, txtCercaXNominativo.LostFocus, cmbCategoria.LostFocus
        WhiteColor(sender)
    End Sub

#End Region

#Region "Griglia articoli"

    ''' <summary>
    ''' L'articolo della riga corrente (usato anche da btnElimina).
    ''' </summary>
    Private Sub dgArticolo_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgArticolo.RowEnter
        intIDArticolo = DbInteger(dgArticolo.Item("IDArticolo", e.RowIndex).Value)
    End Sub

    ''' <summary>
    ''' La colonna "Selez." spunta o toglie la riga: l'ID entra o esce da CollectionArtInDoc (chiave
    ''' l'ID in testo), la riga diventa gialla o bianca e il segno è salvato nella colonna _nomeCol
    ''' di ARTICOLI, come fanno Seleziona e Deseleziona. "Dettagli" apre le informazioni
    ''' dell'articolo.
    ''' </summary>
    Private Sub dgArticolo_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgArticolo.CellContentClick
        If e.RowIndex < 0 Then Exit Sub
        Dim riga As DataGridViewRow = dgArticolo.Rows(e.RowIndex)
        Dim intIDArt As Integer = DbInteger(riga.Cells("IDArticolo").Value)

        If e.ColumnIndex = dgArticolo.Columns("seleziona").Index Then
            Dim bitSelez As Boolean = Not DbBoolean(riga.Cells("seleziona").Value)
            Dim strKey As String = Convert.ToString(intIDArt)
            riga.Cells("seleziona").Value = bitSelez
            If bitSelez Then
                If Not CollectionArtInDoc.Contains(strKey) Then CollectionArtInDoc.Add(intIDArt, strKey)
                riga.DefaultCellStyle.BackColor = Color.Yellow
            Else
                If CollectionArtInDoc.Contains(strKey) Then CollectionArtInDoc.Remove(strKey)
                riga.DefaultCellStyle.BackColor = Color.White
            End If
            VariabiliGlobali.cl._sql_comando("UPDATE ARTICOLI SET " & _nomeCol & " = '" & bitSelez & "' WHERE IDArticolo = '" & intIDArt & "'")
            txtArtSelezionati.Text = CollectionArtInDoc.Count

        ElseIf e.ColumnIndex = dgArticolo.Columns("Dettagli").Index Then
            If intIDArt <> 0 Then visInfoDettArticolo(intIDArt)
        End If
    End Sub

    ''' <summary>
    ''' Doppio clic su una riga fa come "Visualizza" (btnConferma); non sulle colonne della spunta e
    ''' dei dettagli, che hanno il loro clic.
    ''' </summary>
    Private Sub dgArticolo_DoubleClick(sender As Object, e As EventArgs) Handles dgArticolo.DoubleClick
        If dgArticolo.RowCount = 0 OrElse dgArticolo.CurrentCell Is Nothing Then Exit Sub
        Dim intColonna As Integer = dgArticolo.CurrentCell.ColumnIndex
        If intColonna = dgArticolo.Columns("seleziona").Index OrElse intColonna = dgArticolo.Columns("Dettagli").Index Then Exit Sub
        SelezionaVoce()
    End Sub

    ''' <summary>
    ''' Invio sulla griglia sceglie la riga corrente invece di scendere alla successiva.
    ''' </summary>
    Private Sub dgArticolo_KeyDown(sender As Object, e As KeyEventArgs) Handles dgArticolo.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            If dgArticolo.RowCount <> 0 Then SelezionaVoce()
        End If
    End Sub

#End Region

#Region "Listini"

    ''' <summary>
    ''' Mostra i prezzi del listino scelto in cmbListino: FiltraRecord li carica solo con
    ''' _bitMostraPrezziListini, che allunga la lettura.
    ''' </summary>
    Private Sub chkMostraPrezziListino_Click(sender As Object, e As EventArgs) Handles chkMostraPrezziListino.Click
        _bitMostraPrezziListini = chkMostraPrezziListino.Checked
        cmbListino.Enabled = chkMostraPrezziListino.Checked
        PrezzoListino.Visible = chkMostraPrezziListino.Checked
        PrezzoListinoIvato.Visible = chkMostraPrezziListino.Checked
        FiltraRecord()
    End Sub

    Private Sub lnkAggiornaListini_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAggiornaListini.LinkClicked
        Try
            If dgArticolo.RowCount = 0 Then
                Exit Sub
            End If

            Dim message As String = "Aggiorna i prezzi dei listini in base ai prezzi degli articoli " & vbCrLf & vbCrLf &
                "Procedere con l'operazione?"
            If MessageBox.Show(message, "conferma", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                SQL_AggiornaListiniPrezzi(Nothing)
                MessageBox.Show("aggiornamento eseguito!")
                FiltraRecord()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#End Region

End Class
