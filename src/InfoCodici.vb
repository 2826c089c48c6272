''' <summary>
''' Elenco delle causali di pagamento delle ritenute (nodo CausalePagamento della fattura
''' elettronica) con la loro descrizione. Scegliendo una causale, intElementoSel riceve la sua
''' posizione nella combo cmbCodiceRit della scheda Fattura Elettronica, che elenca gli stessi
''' codici nello stesso ordine dopo una voce vuota; Annulla lascia intElementoSel a 0.
''' </summary>
Public Class InfoCodici

    ''' <summary>
    ''' Row order is part of the contract: row i maps to index i + 1 of cmbCodiceRit, so adding,
    ''' removing or reordering an entry here must be matched in that combo.
    ''' </summary>
    Private Shared ReadOnly Causali As String(,) = {
        {"A", "Prestazioni di lavoro autonomo rientranti nell'esercizio di arte o professione abituale"},
        {"B", "Utilizzazione economica, da parte dell'autore o dell'inventore, di opere dell'ingegno, brevetti industriali e simili"},
        {"C", "Utili derivanti da contratti di associazione in partecipazione e cointeressenza, quando l'apporto è costituito esclusivamente dalla prestazione di lavoro"},
        {"D", "Utili spettanti ai soci promotori e ai soci fondatori delle società di capitali"},
        {"E", "Levata di protesti cambiari da parte dei segretari comunali"},
        {"G", "Indennità corrisposte per la cessazione di attività sportiva professionale"},
        {"H", "Indennità corrisposte per la cessazione dei rapporti di agenzia"},
        {"I", "Indennità corrisposte per la cessazione da funzioni notarili"},
        {"L", "Utilizzazione economica di opere dell'ingegno da parte di soggetto diverso dall'autore o dall'inventore"},
        {"L1", "Redditi derivanti dall'utilizzazione economica di opere dell'ingegno percepiti da soggetti che abbiano acquistato a titolo oneroso i diritti"},
        {"M", "Prestazioni di lavoro autonomo non esercitate abitualmente"},
        {"M1", "Redditi derivanti dall'assunzione di obblighi di fare, di non fare o permettere"},
        {"M2", "Prestazioni di lavoro autonomo non esercitate abitualmente per le quali sussiste l'obbligo di iscrizione alla Gestione Separata INPS"},
        {"N", "Indennità di trasferta, rimborso forfetario di spese, premi e compensi erogati nell'esercizio diretto di attività sportive dilettantistiche"},
        {"O", "Prestazioni di lavoro autonomo non esercitate abitualmente, senza obbligo di iscrizione alla gestione separata"},
        {"O1", "Redditi derivanti dall'assunzione di obblighi di fare, di non fare o permettere, senza obbligo di iscrizione alla gestione separata"},
        {"P", "Compensi a soggetti non residenti privi di stabile organizzazione per l'uso o la concessione in uso di attrezzature industriali, commerciali o scientifiche"},
        {"Q", "Provvigioni corrisposte ad agente o rappresentante di commercio monomandatario"},
        {"R", "Provvigioni corrisposte ad agente o rappresentante di commercio plurimandatario"},
        {"S", "Provvigioni corrisposte a commissionario"},
        {"T", "Provvigioni corrisposte a mediatore"},
        {"U", "Provvigioni corrisposte a procacciatore di affari"},
        {"V", "Provvigioni corrisposte a incaricato per le vendite a domicilio e per la vendita porta a porta"},
        {"V1", "Redditi derivanti da attività commerciali non esercitate abitualmente"},
        {"V2", "Redditi derivanti dalle prestazioni non esercitate abitualmente rese dagli incaricati alla vendita diretta a domicilio"},
        {"W", "Corrispettivi erogati per prestazioni relative a contratti d'appalto"},
        {"X", "Canoni corrisposti da società o enti residenti a società o stabili organizzazioni di società estere"},
        {"Y", "Canoni corrisposti da società o enti residenti o stabili organizzazioni di società estere"},
        {"Z", "Titolo diverso dai precedenti"}}

    Private Sub InfoCodici_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        ' It is reset when the window loads, so closing with the title-bar button also reports
        ' that nothing was chosen.
        intElementoSel = 0
        ' GetUpperBound(0) is the last row index, 28 for these 29 entries.
        For i As Integer = 0 To Causali.GetUpperBound(0)
            dgCodici.Rows.Add(Causali(i, 0), Causali(i, 1))
        Next
    End Sub

    Private Sub btnScegli_Click(sender As Object, e As EventArgs) Handles btnScegli.Click
        ' With no current row nothing happens and the window stays open.
        If dgCodici.CurrentRow Is Nothing Then Exit Sub
        ' Index 0 of cmbCodiceRit is the empty entry, so the code in row i sits at i + 1.
        intElementoSel = dgCodici.CurrentRow.Index + 1
        ' Choosing L1 (row 9) leaves intElementoSel at 10; Close sets no DialogResult, so the
        ' choice is carried only by intElementoSel.
        Me.Close()
    End Sub

    Private Sub dgCodici_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgCodici.CellDoubleClick
        ' Double-clicking the header gives RowIndex -1 and is ignored; a double-click on a data
        ' row goes through the same path as Scegli.
        If e.RowIndex >= 0 Then btnScegli.PerformClick()
    End Sub

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        ' Resets the value in case a choice was made earlier while the window was open.
        intElementoSel = 0
        Me.Close()
    End Sub

End Class
