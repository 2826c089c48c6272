''' <summary>
''' Altre destinazioni della merce di un nominativo (DestinazioneMerce): ragione sociale,
''' indirizzo, tipo di destinazione (DestinazioneTipo) e recapiti. Restituisce IDDestinazione in
''' intElementoSel; btnPredefinita registra la destinazione corrente come predefinita del
''' nominativo (ANAGRAFICA.IDDestinazionePred).
''' </summary>
Public Class Form_DestinazioneMerce

    ''' <summary>
    ''' Stays 0 until VisualizzaDati sets it, and while it is 0 the btnPredefinita click does
    ''' nothing.
    ''' </summary>
    Private intIDNominativo As Integer

    Public Sub New()
        InitializeComponent()
        ImpostaTabella("DestinazioneMerce", "IDDestinazione", "SocietàCL2", "IDAnagrafica = '0'")
        AggiungiCampo("Indirizzo2", "Indirizzo", txtIndirizzo2)
        AggiungiCampo("CAP2", "CAP", txtCAP2, False)
        AggiungiCampo("Città2", "Città", txtCitta2)
        AggiungiCampo("Provincia2", "Provincia", txtProvincia2, False)
        AggiungiCampo("Nazione2", "Nazione", txtNazione2, False)
        AggiungiCampo("TipoDestinazione", "Tipo destinazione", cmbTipoDestinazione)
        AggiungiCampo("Telefono", "Telefono", txtTelefono, False)
        AggiungiCampo("Telefono2", "Telefono 2", txtTelefono2, False)
        AggiungiCampo("Fax", "Fax", txtFax, False)
        AggiungiControllo("", btnPredefinita)
        ' The type combo is filled once, at construction, with every destination-type row, each
        ' trimmed.
        For Each r As DataRow In PrimaTabella(SQL_DSDestinazioneTipo(Nothing)).Rows
            cmbTipoDestinazione.Items.Add(SafeText(r("TipoDestinazione")).Trim)
        Next
    End Sub

    ''' <summary>Elenca e registra le destinazioni del nominativo intIDCliente.</summary>
    Public Sub VisualizzaDati(ByVal intIDCliente As Integer)
        intIDNominativo = intIDCliente
        ' The supplied id becomes the filter that CaricaDati puts after "WHERE"; for id 42 the
        ' query gets "WHERE IDAnagrafica = '42'" and is sorted by SocietàCL2.
        Filtro = "IDAnagrafica = '" & intIDCliente & "'"
        ValoriFissi("IDAnagrafica") = intIDCliente
        ValoriFissi("TipoAnagrafica") = SQL_RicavaTipoContatto(intIDCliente)
        Me.Text = My.Application.Info.Title & " - Destinazioni Merce - " & Trim(SQL_RicavaNominativoXID(intIDCliente))
    End Sub

    Protected Overrides Function CaricaDati() As DataTable
        Return PrimaTabella(SQL_DSDestinazioneMerce("WHERE " & Filtro, "ORDER BY SocietàCL2"))
    End Function

    Private Sub btnPredefinita_Click(sender As Object, e As EventArgs) Handles btnPredefinita.Click
        ' Both ids must be non-zero: a current destination row must exist and VisualizzaDati must
        ' already have run.
        If intIDCorrente = 0 OrElse intIDNominativo = 0 Then Exit Sub
        ' The two ids go in as named parameters, so the update changes only this nominativo's row
        ' in ANAGRAFICA.
        cl._ExecuteNonQueryParam("UPDATE ANAGRAFICA SET IDDestinazionePred = @dest WHERE IDAnagrafica = @id",
                                 New Dictionary(Of String, Object) From {{"@dest", intIDCorrente}, {"@id", intIDNominativo}})
    End Sub

End Class
