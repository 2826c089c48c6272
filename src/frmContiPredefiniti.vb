''' <summary>
''' Conti predefiniti delle operazioni (TabContiPredefiniti): a ogni operazione (OperazioneAssociata)
''' si associa un conto del piano dei conti (Tab_TipoConto); codice, descrizione, tipologia e sezione
''' del conto si copiano nella riga. ClScrittureContabili legge questi conti per nome di operazione
''' (idVenditaMerce, idContoCassaPredefinito...), per cui le operazioni che il programma usa sono
''' sempre in elenco e non si eliminano. Piano dei conti apre DlgTipoConto (visTipoConto).
''' </summary>
Public Class frmContiPredefiniti

    ''' <summary>Le operazioni lette da ClScrittureContabili, con lo stesso testo.</summary>
    Private Shared ReadOnly OperazioniProgramma As String() = {"Vendita merce", "Acquisto merce", "Conto Banca predefinito", "Conto Cassa predefinito",
                                                               "Iva da ricevere", "Iva da versare", "Credito verso cliente", "Debito verso fornitore",
                                                               "Ritenuta acconto da versare", "Corrispettivi di vendita", "Spese Varie"}

    Public Sub New()
        InitializeComponent()
        ImpostaTabella("TabContiPredefiniti", "IDAssoc", "OperazioneAssociata")
        PopolaComboConti(cmbConto)
        AggiungiCampo("IDConto", "Conto", cmbConto, False)
        MostraColonna("CodConto", "Codice")
        MostraColonna("DescrizioneConto", "Conto")
        MostraColonna("Tipologia", "Tipologia")
        AggiungiControllo("", btnPianoConti)
    End Sub

    ''' <summary>Aggiunge (senza conto) le operazioni del programma che mancano, poi legge l'elenco.</summary>
    Protected Overrides Function CaricaDati() As DataTable
        For Each strOp As String In OperazioniProgramma
            If cl._sqlScalar_int("SELECT COUNT(*) FROM TabContiPredefiniti WHERE OperazioneAssociata = '" & Apici(strOp) & "'", Nothing) = 0 Then
                cl._ExecuteNonQueryParam("INSERT INTO TabContiPredefiniti ([IDConto], [CodConto], [DescrizioneConto], [Tipologia], [OperazioneAssociata], [SezioneBilancio], [TipoMastrino]) " &
                                         "VALUES (0, '', '', '', @op, '', '')", New Dictionary(Of String, Object) From {{"@op", strOp}})
            End If
        Next
        Return MyBase.CaricaDati()
    End Function

    ''' <summary>Codice, descrizione, tipologia e sezione vengono dal conto scelto.</summary>
    Protected Overrides Sub CompletaValori(ByVal valori As Dictionary(Of String, Object))
        Dim intIDConto As Integer = DbInteger(valori("IDConto"))
        Dim rw As DataRow = Nothing
        If intIDConto <> 0 Then
            Dim dt As DataTable = PrimaTabella(DS_Tab_TipoConto(CStr(intIDConto), Nothing))
            If dt.Rows.Count > 0 Then rw = dt.Rows(0)
        End If
        Dim strDescr As String = If(rw Is Nothing, "", SafeText(rw("Descrizione")).Trim)
        valori("CodConto") = If(rw Is Nothing, "", SafeText(rw("CodConto")).Trim)
        valori("DescrizioneConto") = If(strDescr.Length > 50, strDescr.Substring(0, 50), strDescr)
        valori("Tipologia") = If(rw Is Nothing, "", SafeText(rw("Tipologia")).Trim)
        valori("SezioneBilancio") = If(rw Is Nothing, "", SafeText(rw("SezioneBilancio")).Trim)
    End Sub

    Protected Overrides Function ConsentiEliminazione(ByVal intID As Integer) As Boolean
        Dim strOp As String = Trim(cl.sqlScalar_str("SELECT OperazioneAssociata FROM TabContiPredefiniti WHERE IDAssoc = '" & intID & "'"))
        If Array.IndexOf(OperazioniProgramma, strOp) >= 0 Then
            MessageBox.Show("L'operazione """ & strOp & """ è usata dal programma: se ne può cambiare il conto, non eliminarla.", "Conti predefiniti", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        Return True
    End Function

    Private Sub btnPianoConti_Click(sender As Object, e As EventArgs) Handles btnPianoConti.Click
        Dim intIDConto As Integer = DbInteger(cmbConto.SelectedValue)
        Dim intSel As Integer = intElementoSel
        intElementoSel = 0
        visTipoConto(Nothing, Me)
        If intElementoSel <> 0 Then intIDConto = intElementoSel
        intElementoSel = intSel
        PopolaComboConti(cmbConto)
        ScegliInCombo(cmbConto, intIDConto)
    End Sub

End Class
