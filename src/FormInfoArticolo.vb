''' <summary>
''' Situazione di magazzino di un articolo: per ogni magazzino dell'azienda corrente la quantità
''' caricata, scaricata e la giacenza (dai movimenti di MovimentazioneArticoli), più la giacenza
''' totale. Il chiamante chiama VisualizzaDati e poi ShowDialog.
''' </summary>
Public Class FormInfoArticolo

    Public Sub VisualizzaDati(ByVal intIDArticolo As Integer)
        Dim dsArt As DataSet = SQL_DSArticoli("AND IDArticolo = " & intIDArticolo & " ")
        If dsArt.Tables(0).Rows.Count > 0 Then
            lblCodice.Text = "Codice: " & Trim(SafeText(dsArt.Tables(0).Rows(0)("CodiceArticolo")))
            lblDescrizione.Text = Trim(SafeText(dsArt.Tables(0).Rows(0)("Descrizione")))
        End If

        dgGiacenze.Rows.Clear()
        Dim dsMag As DataSet = cl._DataSet("SELECT IDMagazzino, Magazzino FROM TabMagazzini WHERE IDAzienda = '" & intIDAziendaCorrente & "' ORDER BY IDMagazzino", "TabMagazzini")
        For Each rw As DataRow In dsMag.Tables(0).Rows
            Dim intIDMag As Integer = DbInteger(rw("IDMagazzino"))
            dgGiacenze.Rows.Add(Trim(SafeText(rw("Magazzino"))),
                                SQL_SommaCaricato(intIDArticolo, intIDMag),
                                SQL_SommaScaricato(intIDArticolo, intIDMag),
                                SQL_RicavaGiacenzaArticolo(intIDArticolo, CStr(intIDMag)))
        Next
        lblTotale.Text = "Giacenza totale: " & FormatNumber(SQL_RicavaGiacenzaArticolo(intIDArticolo, "0"), 2)
    End Sub

    Private Sub FormInfoArticolo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = IconaProgramma()
    End Sub

    Private Sub btnEsci_Click(sender As Object, e As EventArgs) Handles btnEsci.Click
        Close()
    End Sub

End Class
