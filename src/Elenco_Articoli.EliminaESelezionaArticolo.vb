Partial Public Class Elenco_Articoli
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Una casella della descrizione vuota mostra "Ricerca..." in grigio. FiltraRecord filtra per
    ''' descrizione solo col testo nero, quindi il segnaposto non filtra; entrando nella casella il
    ''' segnaposto sparisce e il testo torna nero, uscendone vuota ritorna.
    ''' </summary>
    Public Sub PLaceHoldertxtDescrizione()
        If Len2(Trim(txtDescrizione.Text)) = 0 Then
            txtDescrizione.Text = "Ricerca..."
            txtDescrizione.ForeColor = Color.Gray
        End If
    End Sub

    Private Sub PLaceHoldertxtDescrizione_Enter(sender As Object, e As EventArgs) Handles txtDescrizione.Enter
        If txtDescrizione.Text = "Ricerca..." AndAlso txtDescrizione.ForeColor = Color.Gray Then txtDescrizione.Text = Nothing
        txtDescrizione.ForeColor = Color.Black
    End Sub

    Private Sub PLaceHoldertxtDescrizione_Leave(sender As Object, e As EventArgs) Handles txtDescrizione.Leave
        PLaceHoldertxtDescrizione()
    End Sub

    ''' <summary>Numero degli articoli registrati in archivio.</summary>
    Public Sub ConteggioArticoli()
        txtTotArticoli.Text = ContaNumRecord_Articoli(Nothing)
    End Sub

    ''' <summary>
    ''' Elimina l'articolo con le regole del programma: SQL_ConsentiEliminArticolo chiede conferma se
    ''' l'articolo è usato altrove (con eliminazioneMultipla la finestra che permette "non chiedere
    ''' più", che imposta bitEliminaTutti per il resto delle voci), poi SQL_ProcEliminazioneArticolo
    ''' lo cancella con listini, componenti, associazioni e ubicazione. L'elenco si rilegge.
    ''' </summary>
    Public Sub EliminaArticolo(intIDArt As Integer, eliminazioneMultipla As Boolean)
        Try
            If bitEliminaTutti = False AndAlso SQL_ConsentiEliminArticolo(intIDArt, eliminazioneMultipla) = False Then Exit Sub

            SQL_ProcEliminazioneArticolo(intIDArt, Name)
            FiltraRecord()
        Catch ex As Exception
            MessageBox.Show("Errore in: " & "Sub EliminaArticolo" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Con la riga corrente: se l'elenco è stato aperto dalla scheda articoli o da un'anagrafica,
    ''' che leggono la scelta in intElementoSel, la restituisce e chiude; aperto dal menu,
    ''' "Visualizza" apre l'articolo nella sua anagrafica e poi rilegge l'elenco.
    ''' </summary>
    Sub SelezionaVoce()
        If dgArticolo.CurrentRow Is Nothing Then
            VoceSelezionata = False
            Exit Sub
        End If

        intIDArticolo = dgArticolo.Item("IDArticolo", dgArticolo.CurrentRow.Index).Value

        If TypeOf Owner Is Form_Articoli OrElse TypeOf Owner Is FrmAnagrafiche Then
            VoceSelezionata = True
            intElementoSel = intIDArticolo
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Else
            ApriArticoloInAnagarafica(Me, intIDArticolo)
            FiltraRecord()
        End If
    End Sub

End Class
