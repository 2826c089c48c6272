''' <summary>
''' Dati aggiuntivi di una riga del documento per la fattura elettronica, salvati in
''' TabAltriDatiLineeFattPA (chiave: documento, IDRiga della riga e tipo di dettaglio):
''' "&lt;CodiceArticolo&gt;" (coppie tipo/valore del codice) o "&lt;AltriDatiGestionali&gt;" (tipo dato e
''' riferimenti testo, numero, data). GenFattSelezionate li scrive nella linea della fattura.
''' </summary>
Public Class frmAddCampi

    ''' <summary>
    ''' intIDRiga is matched against the NRiga column. intIndex only feeds the label, shown as
    ''' intIndex + 1. The caller sets these fields before Load.
    ''' </summary>
    Public intIDRiga As Integer
    Public intIndex As Integer
    Public _TipoDettaglio As String
    Public intIDDocumento As Integer

    Dim dtCampi As DataTable

    Private ReadOnly Property Colonne As String()
        Get
            ' Any value other than "<CodiceArticolo>" gets the four AltriDatiGestionali columns.
            ' The SELECT and the INSERT both use this order, and r(0) is its first column.
            If _TipoDettaglio = "<CodiceArticolo>" Then Return {"CodiceTipo", "CodiceValore"}
            Return {"TipoDato", "RiferimentoTesto", "RiferimentoNumero", "RiferimentoData"}
        End Get
    End Property

    Private Sub frmAddCampi_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        lblInfo.Text = _TipoDettaglio & " - riga " & (intIndex + 1)
        dtCampi = cl._DataSet("SELECT " & String.Join(", ", Colonne) & " FROM TabAltriDatiLineeFattPA WHERE IDDocumento = '" & intIDDocumento & "' AND NRiga = '" & intIDRiga & "' AND TipoDettaglio = '" & _TipoDettaglio & "' ORDER BY ID", "TabAltriDatiLineeFattPA").Tables(0)
        dgElenco.ReadOnly = False
        dgElenco.AllowUserToAddRows = True
        dgElenco.AllowUserToDeleteRows = True
        dgElenco.DataSource = dtCampi
    End Sub

    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click
        ' Commits the cell being edited, so its value is in dtCampi before the rows are read.
        dgElenco.EndEdit()
        ' Saving replaces all rows for this document, row and type: it deletes them, then
        ' reinserts each remaining row whose first column is not empty.
        cl._sql_comando("DELETE FROM TabAltriDatiLineeFattPA WHERE IDDocumento = '" & intIDDocumento & "' AND NRiga = '" & intIDRiga & "' AND TipoDettaglio = '" & _TipoDettaglio & "'")
        For Each r As DataRow In dtCampi.Rows
            If r.RowState = DataRowState.Deleted Then Continue For
            If Len2(Mod_SqlDataHelper.SafeText(r(0))) = 0 Then Continue For
            Dim par As New Dictionary(Of String, Object) From {{"@IDDocumento", intIDDocumento}, {"@NRiga", intIDRiga}, {"@TipoDettaglio", _TipoDettaglio}}
            For Each c As String In Colonne
                ' Parameter names follow the key order: the three key parameters, then one per
                ' column, matching the INSERT column list.
                par.Add("@" & c, If(r(c) Is Nothing, DBNull.Value, r(c)))
            Next
            cl._ExecuteNonQueryParam("INSERT INTO TabAltriDatiLineeFattPA ([IDDocumento], [NRiga], [TipoDettaglio], [" & String.Join("], [", Colonne) & "]) VALUES (" & String.Join(", ", par.Keys) & ")", par)
        Next
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

End Class
