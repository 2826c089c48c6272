''' <summary>
''' Elenco degli utenti/dipendenti (UTENTI) da cui sceglierne uno per il documento della finestra
''' chiamante: la scelta va in intElementoSel e intIDUtente (0 se si esce senza scegliere).
''' </summary>
Public Class SelezionaUtenti

    Private voceScelta As Boolean

    ''' <summary>Carica l'elenco (per la finestra frm e il suo tipo di documento intIDTipoDocAttivo).</summary>
    Public Sub Visualizza(ByVal frm As Form, ByVal intIDTipoDocAttivo As Integer)
        dgUtenti.DataSource = SQL_DSTabUTENTI(Nothing, "Nominativo").Tables(0)
    End Sub

    Private Sub SelezionaUtenti_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        voceScelta = False
        intElementoSel = 0
    End Sub

    Private Sub Scegli()
        If dgUtenti.CurrentRow Is Nothing Then Exit Sub
        intElementoSel = CInt(dgUtenti.CurrentRow.Cells("IDUtente").Value)
        intIDUtente = intElementoSel
        voceScelta = True
        Me.Close()
    End Sub

    Private Sub btnScegli_Click(sender As Object, e As EventArgs) Handles btnScegli.Click
        Scegli()
    End Sub

    Private Sub dgUtenti_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgUtenti.CellDoubleClick
        If e.RowIndex >= 0 Then Scegli()
    End Sub

    Private Sub btnEsci_Click(sender As Object, e As EventArgs) Handles btnEsci.Click
        Me.Close()
    End Sub

    Private Sub SelezionaUtenti_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If Not voceScelta Then intElementoSel = 0
    End Sub

End Class
