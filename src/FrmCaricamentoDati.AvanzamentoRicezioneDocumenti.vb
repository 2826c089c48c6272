Imports System.ComponentModel

Partial Public Class FrmCaricamentoDati
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' DoWork riporta il numero di documenti ricevuti finora; il totale è contaDocTabWeb.
    ''' </summary>
    Private Sub Thread_SincRicezDatiDocumenti_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles Thread_SincRicezDatiDocumenti.ProgressChanged
        PrgBar_RicDocumenti.Visible = True
        PrgBar_RicDocumenti.Maximum = contaDocTabWeb
        PrgBar_RicDocumenti.Value = e.ProgressPercentage
        lblRicezDoc.Text = "Sincronizzazione Documenti (Ricezione Dati):" & e.ProgressPercentage & " / " & contaDocTabWeb
    End Sub

    ''' <summary>
    ''' Fine della ricezione dei documenti: come per l'invio, un errore ferma la catena; altrimenti
    ''' parte l'invio dei documenti locali (Thread_SincInvioDatiDocumenti).
    ''' </summary>
    Private Sub Thread_SincRicezDatiDocumenti_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles Thread_SincRicezDatiDocumenti.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            bitSincrInvio_RicezioneDatiOK = False
            lblRicezDoc.Text = "Sincronizzazione Documenti: errore in ricezione"
            lblRicezDocumentiCompletata.Visible = False
            btnCompletato.Visible = True
            MessageBox.Show(e.Error.Message, "Sincronizzazione documenti", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        lblTotRecordRicDocumenti.Text = "N°Record:" & contaDocTabWeb
        lblRicezDocumentiCompletata.Visible = True
        lblRicezDoc.Text = "Sincronizzazione Documenti Dati Ricevuti Completata"
        If contaDocTabWeb = 0 Then
            PrgBar_RicDocumenti.Value = 100
        End If
        Thread_SincInvioDatiDocumenti.RunWorkerAsync()
    End Sub

End Class
