''' <summary>
''' Pagamenti con assegno (TabPagamenti con TipoPagamento "Assegno..."): assegni ricevuti dai
''' clienti (Entrata) ed emessi ai fornitori (Uscita), con data di versamento e stato di incasso.
''' Un clic nella colonna "Incassato" cambia AssegnoIncassato della sola rata; "Stato assegno..." (o
''' il doppio clic) apre frmImpostaPagato, che a ogni aggiornamento richiama Filtra.
''' </summary>
Public Class FrmSituazioneAssegni

    Protected Overrides ReadOnly Property CampoDataPeriodo As String
        Get
            Return "DataVersamentoAssegno"
        End Get
    End Property

    Private Sub FrmSituazioneAssegni_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FormattaColonne(dgRate, {}, {"colDataVersamento"})
    End Sub

    ''' <summary>
    ''' Rilegge gli assegni con i filtri a video, per data di versamento e scadenza, e mostra il
    ''' totale di quelli non ancora incassati.
    ''' </summary>
    Public Overrides Sub Filtra()
        Dim strCondiz As String = " AND TipoPagamento LIKE 'Assegno%'" & CondizioniComuni()
        If chkSoloNonIncassati.Checked Then strCondiz &= " AND (AssegnoIncassato = 0 OR AssegnoIncassato IS NULL)"
        Dim dt As DataTable = LeggiRate(strCondiz, "DataVersamentoAssegno, DataScadenzaRata, RagSociale_Nominativo", "Ricevuto", "Emesso")
        If dt Is Nothing Then Exit Sub
        dgRate.DataSource = dt
        lblTotali.Text = "Assegni: " & dt.Rows.Count & "   -   Ricevuti da incassare: " & FormattaImporto(TotaleAperto(dt, True, "AssegnoIncassato")) & "   -   Emessi da addebitare: " & FormattaImporto(TotaleAperto(dt, False, "AssegnoIncassato"))
    End Sub

    ''' <summary>Il clic sulla casella "Incassato" inverte lo stato della sola rata della riga.</summary>
    Private Sub dgRate_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgRate.CellContentClick
        If e.RowIndex < 0 OrElse e.ColumnIndex <> colIncassato.Index Then Exit Sub
        Dim intIDPag As Integer = DbInteger(dgRate.Rows(e.RowIndex).Cells("colIDPagamento").Value)
        Dim bitIncassato As Boolean = Not DbBoolean(dgRate.Rows(e.RowIndex).Cells("colIncassato").Value)
        cl.UpdateQuery("UPDATE TabPagamenti SET AssegnoIncassato = " & If(bitIncassato, "1", "0") & " WHERE IDPagamento = " & intIDPag)
        Filtra()
    End Sub

    ''' <summary>Il doppio clic sulla casella "Incassato" resta il cambio di stato del clic.</summary>
    Protected Overrides Sub AzioneRiga(ByVal e As DataGridViewCellEventArgs)
        If e.ColumnIndex <> colIncassato.Index Then MyBase.AzioneRiga(e)
    End Sub

    Private Sub chkSoloNonIncassati_CheckedChanged(sender As Object, e As EventArgs) Handles chkSoloNonIncassati.CheckedChanged
        Filtri_Changed(sender, e)
    End Sub

End Class
