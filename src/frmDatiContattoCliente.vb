''' <summary>
''' Shows one customer's contact card. The caller sets IDAnagrafica before the form loads. The Load
''' handler then reads that ANAGRAFICA row, fills the labels and puts " -" in empty phone fields.
''' </summary>
Public Class frmDatiContattoCliente
    ''' <summary>
    ''' Must be set before Show; an id with no row leaves every value label blank.
    ''' </summary>
    Public IDAnagrafica As Integer
    Private Sub frmDatiContattoCliente_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()

        Dim SQL = String.Format("SELECT DescrizioneNominativo, Indirizzo, Cap, Città, Provincia, Telefono, Telefono2, Cellulare, Email, PEC FROM ANAGRAFICA WHERE IDAnagrafica = {0}", Me.IDAnagrafica)
        Dim ds As DataSet = cl._DataSet(SQL, "ANAGRAFICA")

        ' If several rows matched, the last row's values would remain.
        For c = 0 To ds.Tables(0).Rows.Count - 1

            Dim dr As DataRow = ds.Tables(0).Rows(c)
            lblNominativo.Text = dr("DescrizioneNominativo").ToString
            ' Null address parts become empty slots, so the output looks like ",  ()".
            lblIndirizzo.Text = String.Format("{0}, {1} {2} ({3})", dr("Indirizzo"), dr("Cap"), dr("Città"), dr("Provincia"))
            lblEmail.Text = dr("Email").ToString
            lblPec.Text = dr("PEC").ToString

            ' DBNull.ToString gives an empty string, so null and empty phones both show " -".
            If Not String.IsNullOrEmpty(dr("Telefono").ToString) Then
                lblTelefono.Text = String.Format(" {0}", dr("Telefono"))
            Else
                lblTelefono.Text = " -"
            End If

            If Not String.IsNullOrEmpty(dr("Telefono2").ToString) Then
                lblTelefono2.Text = String.Format(" {0}", dr("Telefono2"))
            Else
                lblTelefono2.Text = " -"
            End If

            If Not String.IsNullOrEmpty(dr("Cellulare").ToString) Then
                ' Unlike the two phone labels, a present mobile number gets no leading space.
                lblCellulare.Text = String.Format("{0}", dr("Cellulare"))
            Else
                lblCellulare.Text = " -"
            End If


        Next
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub
End Class
