''' <summary>
''' Prezzo dell'articolo reso dal cliente nella vendita al banco: la vendita (Owner) passa la riga
''' del reso (numRiga), il suo codice IVA e i tre prezzi; si corregge il prezzo IVA inclusa (o
''' quello IVA esclusa) e l'altro si ricalcola con l'IVA della riga. Conferma scrive i prezzi nella
''' riga e ne ricalcola importi e totali.
''' </summary>
Public Class frmPraArtReso

    ''' <summary>Indice della riga del reso nella griglia dei dettagli della vendita.</summary>
    Public numRiga As Integer
    ''' <summary>Codice IVA (TabCodiciIva) della riga.</summary>
    Public intIDCOdIva As Integer

    Private Sub frmPraArtReso_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
    End Sub

    Private Sub frmPraArtReso_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        txtPrzVenditaIVATO.Focus()
        txtPrzVenditaIVATO.SelectAll()
    End Sub

    ''' <summary>Dal prezzo IVA inclusa si scorpora l'IVA per i due prezzi netti.</summary>
    Private Sub txtPrzVenditaIVATO_Validated(sender As Object, e As EventArgs) Handles txtPrzVenditaIVATO.Validated
        Dim netto As Decimal = scorporoIVA(DbDecimal(txtPrzVenditaIVATO.Text), intIDCOdIva)
        txtPrezzoVendita.Text = FormatNumber(netto, SQL_intNumDecPrz)
        txtPrzAcq4Dec.Text = FormatNumber(netto, 4)
    End Sub

    ''' <summary>Dal prezzo IVA esclusa si calcolano il prezzo unitario e quello IVA inclusa.</summary>
    Private Sub txtPrezzoVendita_Validated(sender As Object, e As EventArgs) Handles txtPrezzoVendita.Validated
        Dim netto As Decimal = DbDecimal(txtPrezzoVendita.Text)
        txtPrzAcq4Dec.Text = FormatNumber(netto, 4)
        txtPrzVenditaIVATO.Text = FormatNumber(CalcoloIVA(netto, intIDCOdIva), SQL_intNumDecPrz)
    End Sub

    Private Sub txtPrzAcq4Dec_Validated(sender As Object, e As EventArgs) Handles txtPrzAcq4Dec.Validated
        Dim netto As Decimal = DbDecimal(txtPrzAcq4Dec.Text)
        txtPrezzoVendita.Text = FormatNumber(netto, SQL_intNumDecPrz)
        txtPrzVenditaIVATO.Text = FormatNumber(CalcoloIVA(netto, intIDCOdIva), SQL_intNumDecPrz)
    End Sub

    Private Sub btnConferma_Click(sender As Object, e As EventArgs) Handles btnConferma.Click
        Me.ValidateChildren()
        Dim vb As VBTouch_Screen = TryCast(Owner, VBTouch_Screen)
        If vb Is Nothing OrElse numRiga < 0 OrElse numRiga >= vb.dgDettagli.RowCount Then Exit Sub
        With vb.dgDettagli.Rows(numRiga)
            .Cells("PrzUnit4dec").Value = DbDecimal(txtPrzAcq4Dec.Text)
            .Cells("PrzIvaEscl").Value = DbDecimal(txtPrezzoVendita.Text)
            .Cells("PrzIvaIncl").Value = DbDecimal(txtPrzVenditaIVATO.Text)
        End With
        vb.CalcoliInDettagli(numRiga)
        vb.ScriviDescrizioneDisplay(numRiga)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

End Class
