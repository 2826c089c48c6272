''' <summary>
''' Impostazioni del registratore di cassa (ECR) usate dalla vendita al banco: modello, porta COM,
''' codice di attivazione e cartella dei file di scambio SR_START/SR_DATI. La vendita al banco la
''' apre (istanza predefinita) quando manca il codice o la cartella; Salva le scrive nel file di
''' configurazione generale, dove le rilegge Mod_CreaFileConfig (_PathFileScambioECR, ...).
''' </summary>
Public Class SelPathFileERC

    ''' <summary>Ogni apertura mostra i valori salvati in quel momento.</summary>
    Private Sub SelPathFileERC_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        Icon = IconaProgramma()
        cmbModRegCassa.Text = _LeggiModelloECR()
        cmbPortaCom.Text = _PortaCOM_ECR()
        txtCodAttivazioneECR.Text = _CodAttivazioneECR()
        txtPercorsoECR.Text = _PathFileScambioECR()
    End Sub

    Private Sub btnSfoglia_Click(sender As Object, e As EventArgs) Handles btnSfoglia.Click
        If Len2(txtPercorsoECR.Text) <> 0 AndAlso IO.Directory.Exists(Trim(txtPercorsoECR.Text)) Then
            FolderBrowserDialog1.SelectedPath = Trim(txtPercorsoECR.Text)
        End If
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then txtPercorsoECR.Text = FolderBrowserDialog1.SelectedPath
    End Sub

    ''' <summary>Salva i quattro valori e chiude.</summary>
    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click
        _AggiornaMOdello_ECR(Trim(cmbModRegCassa.Text))
        _AggiornaPortaCOM_ECR(Trim(cmbPortaCom.Text))
        _AggiornaCodSbloccoECR(Trim(txtCodAttivazioneECR.Text))
        _AggiornaPathECR(Trim(txtPercorsoECR.Text))
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub btnEsci_Click(sender As Object, e As EventArgs) Handles btnEsci.Click
        Close()
    End Sub

End Class
