''' <summary>
''' Codice IVA del file Excel (TabellaCodiciIva.CodIvaImport) associato a ciascuna aliquota: con la
''' colonna "Codici IVA" scelta, l'importazione articoli (ImportaArticoli) cerca qui il codice letto
''' nel file.
''' </summary>
Public Class frmAssociaCodIva

    Private Sub frmAssociaCodIva_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = IconaProgramma()
        dgCodiciIva.DataSource = cl._DataSet("SELECT IDCodiceIva, CodiceIva, AliquotaIva, Descrizione, CodIvaImport FROM TabellaCodiciIva ORDER BY AliquotaIva, CodiceIva", "TabellaCodiciIva").Tables(0)
    End Sub

    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click
        dgCodiciIva.EndEdit()
        For Each riga As DataGridViewRow In dgCodiciIva.Rows
            Dim parametri As New Dictionary(Of String, Object) From {
                {"@CodIvaImport", Trim(SafeText(riga.Cells("colCodIvaImport").Value))},
                {"@IDCodiceIva", DbInteger(riga.Cells("colIDCodiceIva").Value)}}
            cl._ExecuteNonQueryParam("UPDATE TabellaCodiciIva SET CodIvaImport = @CodIvaImport WHERE IDCodiceIva = @IDCodiceIva", parametri)
        Next
        Close()
    End Sub

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        Close()
    End Sub

    Private Sub dgCodiciIva_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgCodiciIva.DataError
    End Sub

End Class
