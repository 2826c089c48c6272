''' <summary>
''' Finestra mostrata quando la versione demo non è valida, è scaduta o ha raggiunto il numero
''' massimo di avvii: riporta il codice identificativo della macchina e porta all'attivazione della
''' licenza acquistata o alla richiesta di acquisto. Il chiamante chiude poi il programma.
''' </summary>
Public Class Form_AttivaLicenza

    Private Sub Form_AttivaLicenza_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        Try
            txtCodMacchina.Text = CodiceIdentificativoMacchina()
        Catch ex As Exception
            LogErrore(ex)
            txtCodMacchina.Text = ""
        End Try
    End Sub

    Private Sub btnAttiva_Click(sender As Object, e As EventArgs) Handles btnAttiva.Click
        Dim frm As New Form_AttivaLicenzaAcquistata("")
        frm.Owner = Me
        frm.ShowDialog()
    End Sub

    Private Sub btnAcquista_Click(sender As Object, e As EventArgs) Handles btnAcquista.Click
        Dim frm As New FormInviaEmailPerAcquisto
        frm.Owner = Me
        frm.ShowDialog()
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub

End Class
