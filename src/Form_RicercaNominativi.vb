''' <summary>
''' Elenco modale dei nominativi da cui scegliere un cliente, un fornitore o un agente. Il
''' chiamante chiama Visualizza e poi ShowDialog; alla chiusura intElementoSel contiene
''' l'IDAnagrafica scelto, o 0 se si è usciti senza scegliere.
''' </summary>
Public Class Form_RicercaNominativi

    Dim intIDTipoDocAttivo As Integer
    Dim intTipoContattoAttivo As Integer
    Dim bitAvviaFiltro As Boolean

    ''' <summary>
    ''' intTipoContatto: 1 clienti, 2 fornitori, 3 agenti; 0 lascia decidere al tipo di documento
    ''' (vedi ModSQL_Ricerche.TipoContattoPerDocumento).
    ''' </summary>
    Public Sub Visualizza(ByVal frm As Form, ByVal intIDTipoDoc As Integer, ByVal intTipoContatto As Integer)
        intIDTipoDocAttivo = intIDTipoDoc
        intTipoContattoAttivo = intTipoContatto
        If Owner Is Nothing AndAlso frm IsNot Nothing AndAlso frm IsNot Me Then Owner = frm
        Select Case TipoContattoPerDocumento(intIDTipoDoc, intTipoContatto)
            Case 1
                Text = My.Application.Info.Title & " - Elenco Clienti"
            Case 2
                Text = My.Application.Info.Title & " - Elenco Fornitori"
            Case 3
                Text = My.Application.Info.Title & " - Elenco Agenti"
        End Select
    End Sub

    Private Sub Form_RicercaNominativi_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CollegaTastiElenco(dgGrid, AddressOf SelezionaVoce, txtCercaNominativo)
        Icon = IconaProgramma()
        intElementoSel = 0
        FiltraRecord()
        bitAvviaFiltro = True
    End Sub

    Private Sub Form_RicercaNominativi_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        txtCercaNominativo.Focus()
    End Sub

    Private Sub Form_RicercaNominativi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        AzzeraSeNonScelto(Me)
    End Sub

    Public Sub FiltraRecord()
        Dim ds As DataSet = SQL_DSRicercaNominativi(intIDTipoDocAttivo, intTipoContattoAttivo, txtCercaNominativo.Text, opzCheIniziaPer.Checked)
        dgGrid.DataSource = ds.Tables(0)
        lblNumRec.Text = "Nominativi: " & ds.Tables(0).Rows.Count
    End Sub

    Private Sub txtCercaNominativo_TextChanged(sender As Object, e As EventArgs) Handles txtCercaNominativo.TextChanged
        If bitAvviaFiltro Then FiltraRecord()
    End Sub

    Private Sub opzCheIniziaPer_CheckedChanged(sender As Object, e As EventArgs) Handles opzCheIniziaPer.CheckedChanged
        If bitAvviaFiltro Then FiltraRecord()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        SelezionaVoce()
    End Sub

    Public Sub SelezionaVoce()
        ScegliRigaEChiudi(Me, dgGrid, "colIDAnagrafica")
    End Sub

End Class
