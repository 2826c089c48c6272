''' <summary>
''' Reimposta a mano lo stato della fattura elettronica (creato, inviato, consegnato) e di stampa
''' dei documenti selezionati nell'archivio. L'archivio apre la finestra e ne preseleziona le
''' opzioni; alla conferma ogni gruppo con un'opzione scelta è applicato dai Reimposta... del
''' proprietario ArchivioDocumenti. Un gruppo senza scelta resta com'è.
''' </summary>
Public Class frmReimpostaXML

    Private Sub frmReimpostaXML_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
    End Sub

    Private Sub btnConferma_Click(sender As Object, e As EventArgs) Handles btnConferma.Click
        Dim archivio As ArchivioDocumenti = CType(Me.Owner, ArchivioDocumenti)
        If opzCreatoSI.Checked Or opzCreatoNO.Checked Then archivio.ReimpostaXMLCreato(opzCreatoSI.Checked)
        If opzInviatoSI.Checked Or opzInviatoNO.Checked Then archivio.ReimpostaXMLInviato(opzInviatoSI.Checked)
        If opzConsegnatoSI.Checked Or opzConsegnatoNo.Checked Then archivio.ReimpostaXMLConsegnato(opzConsegnatoSI.Checked)
        If opzStampatoSI.Checked Or opzStampatoNo.Checked Then archivio.ReimpostaXMLStampato(opzStampatoSI.Checked)
        Me.Close()
    End Sub

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

End Class
