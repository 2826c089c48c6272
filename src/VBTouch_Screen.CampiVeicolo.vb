Partial Public Class VBTouch_Screen
    Inherits System.Windows.Forms.Form

    Private Sub CampoVeicolo_GotFocus(sender As Object, e As EventArgs) Handles txtTarga.GotFocus, txtKMPercorsi.GotFocus
        YellowColor(sender)
    End Sub

    Private Sub CampoVeicolo_LostFocus(sender As Object, e As EventArgs) Handles txtTarga.LostFocus, txtKMPercorsi.LostFocus
        WhiteColor(sender)
    End Sub

    ''' <summary>
    ''' Invio sulla targa cerca il veicolo nelle schede veicolo (TabVeicoli_SchedaCliente), come nei
    ''' documenti: carica il cliente proprietario con i suoi pagamenti predefiniti e la scheda veicolo,
    ''' poi torna al lettore di codici a barre. Una targa non in archivio resta scritta.
    ''' </summary>
    Private Sub txtTarga_KeyDown(sender As Object, e As KeyEventArgs) Handles txtTarga.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        Dim strTarga As String = Trim(txtTarga.Text)
        If Len2(strTarga) = 0 Then Exit Sub

        Dim ds As DataSet = cl._DataSet("SELECT IDVeicoloCliente, IDCliente, Marca, ModelloAutomezzo, Targa, Telaio, KmPercorsi FROM TabVeicoli_SchedaCliente " &
                                        "WHERE Targa = '" & Replace(strTarga, "'", "''") & "'", "TabVeicoli_SchedaCliente")
        If ds.Tables(0).Rows.Count = 0 Then
            MessageBoxAutoClose.Show("Targa non presente in archivio.", "attenzione")
            Exit Sub
        End If
        ' con più veicoli con la stessa targa vale l'ultimo letto, come nei documenti
        Dim dr As DataRow = ds.Tables(0).Rows(ds.Tables(0).Rows.Count - 1)

        Dim intIDProprietario As Integer = DbInteger(dr("IDCliente"))
        If intIDProprietario <> 0 Then
            FiltraDatiCliente(intIDProprietario)
            InserisciPagamentiPredefinitiAutom()
            intIDCliente = intIDProprietario
        End If

        FiltraDatiAuto(DbInteger(dr("IDVeicoloCliente")).ToString(), SafeText(dr("Marca")).Trim(), SafeText(dr("ModelloAutomezzo")).Trim(),
                       SafeText(dr("Targa")).Trim(), SafeText(dr("KmPercorsi")).Trim(), SafeText(dr("Telaio")).Trim())
        txtBarcode.Focus()
    End Sub

End Class
