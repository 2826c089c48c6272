''' <summary>
''' Parti comuni delle finestre dei pagamenti (SituazionePagamenti, FrmSituazioneAssegni,
''' Form_RiepilogoSaldo, FrmEsportaRIBA): apertura del documento d'origine secondo il suo tipo,
''' apertura di frmImpostaPagato per una o più rate, lettura delle righe scelte in griglia.
''' </summary>
Module ModScadenzePagamenti

    ''' <summary>
    ''' Apre il documento con la finestra adatta al suo tipo (TabDocumenti.TipoDocumento), con frm
    ''' come Owner: le finestre dei documenti, dopo il salvataggio, rileggono l'elenco dell'Owner.
    ''' </summary>
    Public Sub ApriDocumentoPerTipo(ByVal frm As Form, ByVal intIDDoc As Integer, ByVal intIDTipoDoc As Integer)
        If intIDDoc = 0 Then
            MessageBoxAutoClose.Show("Selezionare un documento!", "attenzione")
            Exit Sub
        End If
        Select Case intIDTipoDoc
            Case 2
                ApriDocumentoDiVendita(frm, intIDDoc, intIDTipoDoc, SQL_RicavaTipoFatt(intIDDoc))
            Case 3
                ApriFatturaFornitore(frm, intIDDoc)
            Case 8
                ApriVenditaBanco(frm, intIDDoc)
            Case 10
                ApriRegFattCarico(frm, intIDDoc, intIDTipoDoc)
            Case 11
                ApriDDTDaFornitore(frm, intIDDoc)
            Case 13
                ApriRegNotaAccFornitore(frm, intIDDoc)
            Case 15
                ApriMovCaricoNonFiscale(frm, intIDDoc, intIDTipoDoc)
            Case 16
                ApriSkIntervento(frm, intIDDoc, intIDTipoDoc)
            Case 17
                ApriResoDaCliente(frm, intIDDoc, intIDTipoDoc)
            Case Else
                ApriDocumentoDiVendita(frm, intIDDoc, intIDTipoDoc, Nothing)
        End Select
    End Sub

    ''' <summary>
    ''' Apre frmImpostaPagato (Owner frm) per le rate indicate: una sola rata in modalità singola,
    ''' più rate in modalità multipla. La finestra, a ogni rata aggiornata, richiama Filtra
    ''' dell'Owner quando è SituazionePagamenti o FrmSituazioneAssegni.
    ''' </summary>
    Public Sub ApriImpostaPagato(ByVal frm As Form, ByVal idPagamenti As List(Of Integer))
        If idPagamenti.Count = 0 Then
            MessageBoxAutoClose.Show("Selezionare almeno una scadenza!", "attenzione")
            Exit Sub
        End If
        Dim frmPagato As New frmImpostaPagato
        frmPagato.Owner = frm
        frmPagato.Text = My.Application.Info.Title & " - Stato pagamento"
        frmPagato.PopolaTipoPagamentoFattPA()
        If idPagamenti.Count = 1 Then
            frmPagato.ImpostaPerSingoloPagamento(idPagamenti(0))
        Else
            Dim coll As New Collection
            For Each id As Integer In idPagamenti
                coll.Add(id)
            Next
            frmPagato.ImpostaPerSelezioneMUltipla(coll)
        End If
        frmPagato.ShowDialog()
    End Sub

    ''' <summary>
    ''' ID (colonna strColonnaID) delle righe selezionate, nell'ordine della griglia; se nessuna è
    ''' selezionata, quello della riga corrente.
    ''' </summary>
    Public Function IDRigheSelezionate(ByVal dg As DataGridView, ByVal strColonnaID As String) As List(Of Integer)
        Dim ids As New List(Of Integer)
        For Each riga As DataGridViewRow In dg.Rows
            If riga.Selected Then
                Dim id As Integer = DbInteger(riga.Cells(strColonnaID).Value)
                If id <> 0 Then ids.Add(id)
            End If
        Next
        If ids.Count = 0 AndAlso dg.CurrentRow IsNot Nothing Then
            Dim id As Integer = DbInteger(dg.CurrentRow.Cells(strColonnaID).Value)
            If id <> 0 Then ids.Add(id)
        End If
        Return ids
    End Function

    ''' <summary>Importo formattato con i decimali dei totali documento e la valuta impostata.</summary>
    Public Function FormattaImporto(ByVal valore As Decimal) As String
        Return Format(valore, RicavaFormattazioneNumeri(SQL_intNumDecTotDoc, _TipoValuta))
    End Function

    ''' <summary>
    ''' Colonne importo allineate a destra con i decimali dei totali documento; colonne data in
    ''' gg/mm/aaaa. Le colonne assenti sono ignorate.
    ''' </summary>
    Public Sub FormattaColonne(ByVal dg As DataGridView, ByVal colonneImporto As String(), ByVal colonneData As String())
        For Each nome As String In colonneImporto
            If dg.Columns.Contains(nome) Then
                dg.Columns(nome).DefaultCellStyle.Format = "N" & SQL_intNumDecTotDoc()
                dg.Columns(nome).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End If
        Next
        For Each nome As String In colonneData
            If dg.Columns.Contains(nome) Then dg.Columns(nome).DefaultCellStyle.Format = "dd/MM/yyyy"
        Next
    End Sub

End Module
