''' <summary>
''' Sceglie carattere e dimensione delle righe della griglia del form che la apre (Owner). I valori
''' sono salvati nel file di configurazione sotto il nome del form (NomeFont_/DimFont_ più
''' Owner.Name), da cui il form li rilegge dopo la chiusura (ImpostaFontEDimensioniInDg).
''' </summary>
Public Class frmCarattereInDg

    Dim strNomeFormGriglia As String

    Private Sub frmCarattereInDg_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = IconaProgramma()
        If Owner IsNot Nothing Then strNomeFormGriglia = Owner.Name

        For Each famiglia As FontFamily In FontFamily.Families
            cmbNomeFont.Items.Add(famiglia.Name)
        Next
        ' La lettura crea le voci mancanti con i valori predefiniti, così il salvataggio le trova.
        Dim strNomeFont As String = _NomeFontInDGrid(strNomeFormGriglia)
        Dim sngDim As Single = _DimFontInDGrid(strNomeFormGriglia)
        If cmbNomeFont.Items.Contains(strNomeFont) Then
            cmbNomeFont.SelectedItem = strNomeFont
        ElseIf cmbNomeFont.Items.Count > 0 Then
            cmbNomeFont.SelectedItem = Font.FontFamily.Name
        End If
        numDimFont.Value = Math.Max(numDimFont.Minimum, Math.Min(numDimFont.Maximum, CDec(sngDim)))
        AggiornaAnteprima()
    End Sub

    Private Sub Scelta_Changed(sender As Object, e As EventArgs) Handles cmbNomeFont.SelectedIndexChanged, numDimFont.ValueChanged
        AggiornaAnteprima()
    End Sub

    Private Sub AggiornaAnteprima()
        If cmbNomeFont.SelectedItem Is Nothing Then Exit Sub
        lblAnteprima.Font = New Font(CStr(cmbNomeFont.SelectedItem), CSng(numDimFont.Value), FontStyle.Regular)
    End Sub

    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click
        If cmbNomeFont.SelectedItem IsNot Nothing Then _Agg_NomeFontInDGrid(strNomeFormGriglia, CStr(cmbNomeFont.SelectedItem))
        _Agg_DimFontInDGrid(strNomeFormGriglia, CSng(numDimFont.Value))
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub btnEsci_Click(sender As Object, e As EventArgs) Handles btnEsci.Click
        Close()
    End Sub

End Class
