Imports Microsoft.Reporting.WinForms
''' <summary>
''' Builds a pick list of the job's products with their storage locations and shows it in the report
''' viewer. The caller must set dgDettagli before the form loads, because LoadListProduct passes it,
''' together with the location table from CaricaTabUbicazioneArticolo, to
''' EstraiProdottiConUbicazione and keeps the result in dtPreview. PrintPreview then binds dtPreview
''' to the embedded report, so every reload of the list has to be followed by PrintPreview, as the
''' load and checkbox handlers do. The grid bound to dtPreview is hidden from the user.
''' </summary>
Public Class frmListaPrelievo
    Private dtUbicazioni As DataTable
    Public Property dgDettagli As DataGridView
    Public dtPreview As DataTable
    Private Sub frmListaPrelievo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadListProduct()
        PrintPreview()
        rptListaProdotti.RefreshReport()
    End Sub

    ''' <summary>
    ''' A CheckBox flips Checked before it raises Click, so LoadListProduct already sees the new
    ''' state here.
    ''' </summary>
    Private Sub chkNascondiProdottiSenzaUbicaz_Click(sender As Object, e As EventArgs) Handles chkNascondiProdottiSenzaUbicaz.Click
        LoadListProduct()
        PrintPreview()
    End Sub

    Private Sub LoadListProduct()
        Try
            If chkNascondiProdottiSenzaUbicaz.Checked Then
                ' If this call or the extraction throws, the Catch shows the error and dtPreview
                ' keeps its previous value, which the following PrintPreview still displays.
                dtUbicazioni = CaricaTabUbicazioneArticolo(True)
            Else
                dtUbicazioni = CaricaTabUbicazioneArticolo(False)
            End If
            ' Estrazione prodotti con ubicazione
            dtPreview = EstraiProdottiConUbicazione(dgDettagli, dtUbicazioni)
            ' Caricamento dati nella griglia
            If dtPreview IsNot Nothing Then
                dgElencoProdotti.DataSource = dtPreview
                dgElencoProdotti.ReadOnly = True
                dgElencoProdotti.AllowUserToAddRows = False
                dgElencoProdotti.AllowUserToDeleteRows = False
                dgElencoProdotti.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                dgElencoProdotti.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                dgElencoProdotti.AutoGenerateColumns = True
            Else
                MessageBox.Show("Nessun dato da visualizzare.", "Lista vuota", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show("Errore durante il caricamento della lista: " & ex.Message, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnAnteprimaStampa_Click(sender As Object, e As EventArgs) Handles btnAnteprimaStampa.Click
        PrintPreview()
    End Sub
    Private Sub PrintPreview()
        Try
            ' Pulisco le sorgenti dati esistenti prima di collegare la DataTable aggiornata
            Dim dataSource As New Microsoft.Reporting.WinForms.ReportDataSource("DSListaPrelievo", dtPreview)
            ' Associazione all’ReportViewer dichiarato progettualmente
            rptListaProdotti.LocalReport.DataSources.Clear()
            ' The name DSListaPrelievo must match the dataset named in the rdlc. Clearing first
            ' keeps only one source when the preview is rebuilt.
            rptListaProdotti.LocalReport.DataSources.Add(dataSource)

            ' Impostazione del report locale incorporato
            rptListaProdotti.LocalReport.ReportEmbeddedResource = My.Application.Info.AssemblyName & ".rptListaPrelievoProdotti.rdlc"

            ' Aggiornamento dell’anteprima
            rptListaProdotti.RefreshReport()
        Catch ex As Exception
            MessageBox.Show("Errore durante l'anteprima di stampa: " & ex.Message, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub btnAnnulla_Click_Click(sender As Object, e As EventArgs) Handles btnAnnulla_Click.Click
        Close()
    End Sub
End Class
