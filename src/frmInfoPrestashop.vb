''' <summary>
''' Avviso mostrato quando il modulo di invio su PrestaShop (UpdatePShop.exe) non è nella cartella
''' del programma.
''' </summary>
Public Class frmInfoPrestashop

    Private Sub frmInfoPrestashop_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub

End Class
