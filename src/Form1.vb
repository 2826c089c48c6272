Public Class Form1

    Dim dsDati As New DataSet
    ''' <summary>
    ''' Each click rebuilds dsDati as a new object, so the grid is rebound afterwards to the
    ''' replaced dataset.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' The string "10/02/2015" is converted to DateTime when it is stored in the Scadenza
        ' column, and the Single 10 is converted to Decimal in Giacenza.
        InizializzaProcedura(1, "cod 02323", "descr. art", 1, "categoria", "um", 10, "10/02/2015", "mORMONE", "SER3489348")

        ' Set before binding, so only the designer columns appear, matched to table columns by
        ' DataPropertyName.
        dgSerialiLotti.AutoGenerateColumns = False
        dgSerialiLotti.DataSource = Me.dsDati
        dgSerialiLotti.DataMember = "ARTICOLI"
    End Sub


    Public Sub InizializzaProcedura(ByVal intiDArticolo As Int32, ByVal strCodArt As String, ByVal strDescrizione As String, ByVal intIDcategoria As Int32, ByVal strCategoria As String, ByVal strUM As String, ByVal valGiacenza As Single, ByVal strScadenza As String, ByVal strUltimoFornitore As String, ByVal str5erialeLottoPadre As String)
        ' CreaDataTable replaces dsDati, so each call leaves exactly one row.
        CreaDataTable()
        Dim row As DataRow
        row = dsDati.Tables("ARTICOLI").NewRow()
        row("IDArticolo") = intiDArticolo
        row("CodiceArticolo") = strCodArt
        row("Descrizione") = strDescrizione
        row("IDcategorie") = intIDcategoria
        row("categoria") = strCategoria
        row("UM") = strUM
        row("Giacenza") = valGiacenza
        row("Scadenza") = strScadenza
        row("UltimoFornitore") = strUltimoFornitore
        row("SerialeLottoPadre") = str5erialeLottoPadre
        dsDati.Tables("ARTICOLI").Rows.Add(row)
        ' Marks the new row Unchanged.
        dsDati.AcceptChanges()

    End Sub

    Private Sub CreaDataTable()
        ' Empties the old dataset, which anything still bound to it will see, before the reference
        ' is swapped.
        dsDati.Clear()
        Dim tmpds As New DataSet
        Dim dt1 As DataTable
        dt1 = tmpds.Tables.Add("ARTICOLI")
        dt1.Columns.Add("IDArticolo", Type.GetType("System.Int32"))
        dt1.Columns.Add("CodiceArticolo", Type.GetType("System.String"))
        dt1.Columns.Add("Descrizione", Type.GetType("System.String"))
        dt1.Columns.Add("IDcategorie", Type.GetType("System.Int32"))
        dt1.Columns.Add("categoria", Type.GetType("System.String"))
        dt1.Columns.Add("UM", Type.GetType("System.String"))
        dt1.Columns.Add("Giacenza", Type.GetType("System.Decimal"))
        dt1.Columns.Add("Scadenza", Type.GetType("System.DateTime"))
        dt1.Columns.Add("UltimoFornitore", Type.GetType("System.String"))
        dt1.Columns.Add("SerialeLottoPadre", Type.GetType("System.String"))
        dsDati = tmpds

    End Sub

End Class
