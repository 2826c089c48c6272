''' <summary>
''' Domanda di conferma per eliminare, in un'eliminazione di più articoli, un articolo usato in
''' altre tabelle (ModSQl_VerificaEliminazione). Il chiamante scrive l'articolo in Label2 e il
''' messaggio in Label1 e legge il DialogResult: OK = elimina, Cancel = non eliminare, Ignore =
''' elimina questo e i seguenti senza più chiedere.
''' </summary>
Public Class FormConsentiEliminazione

    Private Sub FormConsentiEliminazione_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = IconaProgramma()
    End Sub

End Class
