''' <summary>
''' Scadenze dei pagamenti (TabPagamenti): le rate da incassare (Entrata) e da pagare (Uscita) dei
''' documenti, per periodo di scadenza e nominativo. Per impostazione mostra solo le rate non
''' saldate, così una rata esce dall'elenco appena frmImpostaPagato la segna pagata (la finestra
''' richiama Filtra del suo Owner). Le rate scadute e non pagate sono in rosso. Doppio clic o
''' "Imposta pagato" apre frmImpostaPagato per le righe scelte; "Apri documento" il documento.
''' </summary>
Public Class SituazionePagamenti

    Private Sub SituazionePagamenti_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FormattaColonne(dgRate, {}, {"colDataPagamento"})
    End Sub

    ''' <summary>
    ''' Rilegge le rate con i filtri a video (tipo, periodo di scadenza, saldate, nominativo),
    ''' ordinate per scadenza, e aggiorna i totali ancora da incassare e da pagare.
    ''' </summary>
    Public Overrides Sub Filtra()
        Dim strCondiz As String = CondizioniComuni()
        If Not chkMostraSaldate.Checked Then strCondiz &= " AND (Saldato = 0 OR Saldato IS NULL)"
        Dim dt As DataTable = LeggiRate(strCondiz, "DataScadenzaRata, RagSociale_Nominativo", "Da incassare", "Da pagare")
        If dt Is Nothing Then Exit Sub
        dgRate.DataSource = dt
        lblTotali.Text = "Rate: " & dt.Rows.Count & "   -   Da incassare: " & FormattaImporto(TotaleAperto(dt, True, "Saldato")) & "   -   Da pagare: " & FormattaImporto(TotaleAperto(dt, False, "Saldato"))
    End Sub

    ''' <summary>Rosso per le rate non saldate con la scadenza già passata.</summary>
    Private Sub dgRate_RowPrePaint(sender As Object, e As DataGridViewRowPrePaintEventArgs) Handles dgRate.RowPrePaint
        Dim riga As DataGridViewRow = dgRate.Rows(e.RowIndex)
        Dim scadenza As Date? = ToNullableDate(riga.Cells("colScadenza").Value)
        Dim scaduta As Boolean = Not DbBoolean(riga.Cells("colSaldato").Value) AndAlso scadenza.HasValue AndAlso scadenza.Value.Date < Date.Today
        riga.DefaultCellStyle.ForeColor = If(scaduta, Color.Firebrick, Color.Black)
    End Sub

    Private Sub chkMostraSaldate_CheckedChanged(sender As Object, e As EventArgs) Handles chkMostraSaldate.CheckedChanged
        Filtri_Changed(sender, e)
    End Sub

End Class
