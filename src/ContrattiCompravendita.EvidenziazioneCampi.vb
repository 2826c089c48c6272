Partial Public Class ContrattiCompravendita
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every GotFocus/LostFocus pair below follows this pattern. A new control gets highlighting
    ''' only if it is declared WithEvents and given its own pair of handlers with matching Handles
    ''' clauses. The handlers pass the named field, not sender, so a copied pair must have both the
    ''' Handles clause and the argument renamed.
    ''' </summary>
    Private Sub txtIndirizzoAcquirente_GotFocus(sender As Object, e As EventArgs) Handles txtIndirizzoAcquirente.GotFocus
        YellowColor(txtIndirizzoAcquirente)
    End Sub

    Private Sub txtIndirizzoAcquirente_LostFocus(sender As Object, e As EventArgs) Handles txtIndirizzoAcquirente.LostFocus
        WhiteColor(txtIndirizzoAcquirente)
    End Sub

    Private Sub txtCittàAcquirente_GotFocus(sender As Object, e As EventArgs) Handles txtCittàAcquirente.GotFocus
        YellowColor(txtCittàAcquirente)
    End Sub

    Private Sub txtCittàAcquirente_LostFocus(sender As Object, e As EventArgs) Handles txtCittàAcquirente.LostFocus
        WhiteColor(txtCittàAcquirente)
    End Sub

    Private Sub txtPrAcquirente_GotFocus(sender As Object, e As EventArgs) Handles txtPrAcquirente.GotFocus
        YellowColor(txtPrAcquirente)
    End Sub

    Private Sub txtPrAcquirente_LostFocus(sender As Object, e As EventArgs) Handles txtPrAcquirente.LostFocus
        WhiteColor(txtPrAcquirente)
    End Sub

    Private Sub txtCapAcquirente_GotFocus(sender As Object, e As EventArgs) Handles txtCapAcquirente.GotFocus
        YellowColor(txtCapAcquirente)
    End Sub

    Private Sub txtCapAcquirente_LostFocus(sender As Object, e As EventArgs) Handles txtCapAcquirente.LostFocus
        WhiteColor(txtCapAcquirente)
    End Sub

    Private Sub txtTelefonoAcquirente_GotFocus(sender As Object, e As EventArgs) Handles txtTelefonoAcquirente.GotFocus
        YellowColor(txtTelefonoAcquirente)
    End Sub

    Private Sub txtTelefonoAcquirente_LostFocus(sender As Object, e As EventArgs) Handles txtTelefonoAcquirente.LostFocus
        WhiteColor(txtTelefonoAcquirente)
    End Sub

    Private Sub txtCellulareAcquirente_GotFocus(sender As Object, e As EventArgs) Handles txtCellulareAcquirente.GotFocus
        YellowColor(txtCellulareAcquirente)
    End Sub

    Private Sub txtCellulareAcquirente_LostFocus(sender As Object, e As EventArgs) Handles txtCellulareAcquirente.LostFocus
        WhiteColor(txtCellulareAcquirente)
    End Sub

    Private Sub txtEmailAcquirente_GotFocus(sender As Object, e As EventArgs) Handles txtEmailAcquirente.GotFocus
        YellowColor(txtEmailAcquirente)
    End Sub

    Private Sub txtEmailAcquirente_LostFocus(sender As Object, e As EventArgs) Handles txtEmailAcquirente.LostFocus
        WhiteColor(txtEmailAcquirente)
    End Sub

    ''' <summary>
    ''' The handlers for vehicle type, make and fuel type call the same helpers as the text boxes,
    ''' passing the ComboBox itself.
    ''' </summary>
    Private Sub cmbTipoVeicolo_GotFocus(sender As Object, e As EventArgs) Handles cmbTipoVeicolo.GotFocus
        YellowColor(cmbTipoVeicolo)
    End Sub

    Private Sub cmbTipoVeicolo_LostFocus(sender As Object, e As EventArgs) Handles cmbTipoVeicolo.LostFocus
        WhiteColor(cmbTipoVeicolo)
    End Sub

    Private Sub cmbMarca_GotFocus(sender As Object, e As EventArgs) Handles cmbMarca.GotFocus
        YellowColor(cmbMarca)
    End Sub

    Private Sub cmbMarca_LostFocus(sender As Object, e As EventArgs) Handles cmbMarca.LostFocus
        WhiteColor(cmbMarca)
    End Sub

    Private Sub txtModelloAuto_GotFocus(sender As Object, e As EventArgs) Handles txtModelloAuto.GotFocus
        YellowColor(txtModelloAuto)
    End Sub

    Private Sub txtModelloAuto_LostFocus(sender As Object, e As EventArgs) Handles txtModelloAuto.LostFocus
        WhiteColor(txtModelloAuto)
    End Sub

    Private Sub txtTarga_GotFocus(sender As Object, e As EventArgs) Handles txtTarga.GotFocus
        YellowColor(txtTarga)
    End Sub

    Private Sub txtTarga_LostFocus(sender As Object, e As EventArgs) Handles txtTarga.LostFocus
        WhiteColor(txtTarga)
    End Sub

    Private Sub cmbAlimentazione_GotFocus(sender As Object, e As EventArgs) Handles cmbAlimentazione.GotFocus
        YellowColor(cmbAlimentazione)
    End Sub

    Private Sub cmbAlimentazione_LostFocus(sender As Object, e As EventArgs) Handles cmbAlimentazione.LostFocus
        WhiteColor(cmbAlimentazione)
    End Sub

    Private Sub txtColore_GotFocus(sender As Object, e As EventArgs) Handles txtColore.GotFocus
        YellowColor(txtColore)
    End Sub

    Private Sub txtColore_LostFocus(sender As Object, e As EventArgs) Handles txtColore.LostFocus
        WhiteColor(txtColore)
    End Sub

    Private Sub txtKMPercorsi_GotFocus(sender As Object, e As EventArgs) Handles txtKMPercorsi.GotFocus
        YellowColor(txtKMPercorsi)
    End Sub

    Private Sub txtKMPercorsi_LostFocus(sender As Object, e As EventArgs) Handles txtKMPercorsi.LostFocus
        WhiteColor(txtKMPercorsi)
    End Sub

    Private Sub txtCilindrata_GotFocus(sender As Object, e As EventArgs) Handles txtCilindrata.GotFocus
        YellowColor(txtCilindrata)
    End Sub

    Private Sub txtCilindrata_LostFocus(sender As Object, e As EventArgs) Handles txtCilindrata.LostFocus
        WhiteColor(txtCilindrata)
    End Sub

    Private Sub txtTelaio_GotFocus(sender As Object, e As EventArgs) Handles txtTelaio.GotFocus
        YellowColor(txtTelaio)
    End Sub

    Private Sub txtTelaio_LostFocus(sender As Object, e As EventArgs) Handles txtTelaio.LostFocus
        WhiteColor(txtTelaio)
    End Sub

    Private Sub txtNumLibrettoCircolazione_GotFocus(sender As Object, e As EventArgs) Handles txtNumLibrettoCircolazione.GotFocus
        YellowColor(txtNumLibrettoCircolazione)
    End Sub

    Private Sub txtNumLibrettoCircolazione_LostFocus(sender As Object, e As EventArgs) Handles txtNumLibrettoCircolazione.LostFocus
        WhiteColor(txtNumLibrettoCircolazione)
    End Sub

    ''' <summary>
    ''' The date fields from here to the last service date are plain TextBoxes. Their handlers only
    ''' switch the highlight, so they do not check or reformat what is typed.
    ''' </summary>
    Private Sub txtDataImmatricolazione_GotFocus(sender As Object, e As EventArgs) Handles txtDataImmatricolazione.GotFocus
        YellowColor(txtDataImmatricolazione)
    End Sub

    Private Sub txtDataImmatricolazione_LostFocus(sender As Object, e As EventArgs) Handles txtDataImmatricolazione.LostFocus
        WhiteColor(txtDataImmatricolazione)
    End Sub

    Private Sub txtDataUltimarevisione_GotFocus(sender As Object, e As EventArgs) Handles txtDataUltimarevisione.GotFocus
        YellowColor(txtDataUltimarevisione)
    End Sub

    Private Sub txtDataUltimarevisione_LostFocus(sender As Object, e As EventArgs) Handles txtDataUltimarevisione.LostFocus
        WhiteColor(txtDataUltimarevisione)
    End Sub

    Private Sub txtDataProssimaRevisione_GotFocus(sender As Object, e As EventArgs) Handles txtDataProssimaRevisione.GotFocus
        YellowColor(txtDataProssimaRevisione)
    End Sub

    Private Sub txtDataProssimaRevisione_LostFocus(sender As Object, e As EventArgs) Handles txtDataProssimaRevisione.LostFocus
        WhiteColor(txtDataProssimaRevisione)
    End Sub

    Private Sub txtDataUltimoTagliando_GotFocus(sender As Object, e As EventArgs) Handles txtDataUltimoTagliando.GotFocus
        YellowColor(txtDataUltimoTagliando)
    End Sub

    Private Sub txtDataUltimoTagliando_LostFocus(sender As Object, e As EventArgs) Handles txtDataUltimoTagliando.LostFocus
        WhiteColor(txtDataUltimoTagliando)
    End Sub

    Private Sub txtNumCertificatoDiProprietà_GotFocus(sender As Object, e As EventArgs) Handles txtNumCertificatoDiProprietà.GotFocus
        YellowColor(txtNumCertificatoDiProprietà)
    End Sub

    Private Sub txtNumCertificatoDiProprietà_LostFocus(sender As Object, e As EventArgs) Handles txtNumCertificatoDiProprietà.LostFocus
        WhiteColor(txtNumCertificatoDiProprietà)
    End Sub

    Private Sub cmbProvenienzaEstera_GotFocus(sender As Object, e As EventArgs) Handles cmbProvenienzaEstera.GotFocus
        YellowColor(cmbProvenienzaEstera)
    End Sub

    Private Sub cmbProvenienzaEstera_LostFocus(sender As Object, e As EventArgs) Handles cmbProvenienzaEstera.LostFocus
        WhiteColor(cmbProvenienzaEstera)
    End Sub

    Private Sub txtNumProprietariPrecedenti_GotFocus(sender As Object, e As EventArgs) Handles txtNumProprietariPrecedenti.GotFocus
        YellowColor(txtNumProprietariPrecedenti)
    End Sub

    Private Sub txtNumProprietariPrecedenti_LostFocus(sender As Object, e As EventArgs) Handles txtNumProprietariPrecedenti.LostFocus
        WhiteColor(txtNumProprietariPrecedenti)
    End Sub

    Private Sub txtStatoAutomezzo_GotFocus(sender As Object, e As EventArgs) Handles txtStatoAutomezzo.GotFocus
        YellowColor(txtStatoAutomezzo)
    End Sub

    Private Sub txtStatoAutomezzo_LostFocus(sender As Object, e As EventArgs) Handles txtStatoAutomezzo.LostFocus
        WhiteColor(txtStatoAutomezzo)
    End Sub

    Private Sub txtModalitàPagamento_GotFocus(sender As Object, e As EventArgs) Handles txtModalitàPagamento.GotFocus
        YellowColor(txtModalitàPagamento)
    End Sub

    Private Sub txtModalitàPagamento_LostFocus(sender As Object, e As EventArgs) Handles txtModalitàPagamento.LostFocus
        WhiteColor(txtModalitàPagamento)
    End Sub

    Private Sub txtImporto_GotFocus(sender As Object, e As EventArgs) Handles txtImporto.GotFocus
        YellowColor(txtImporto)
    End Sub

    Private Sub txtImporto_LostFocus(sender As Object, e As EventArgs) Handles txtImporto.LostFocus
        ' Each branch below assigns this before FormatNumber runs, so the field always ends up
        ' holding a formatted number.
        Dim Valuta As Decimal

        ' The highlight is cleared before any parsing, so the field turns white even if the
        ' conversion below throws.
        WhiteColor(txtImporto)
        If InStr(txtImporto.Text, ",") = 0 And Len(txtImporto.Text) - InStrRev(txtImporto.Text, ".") <> 3 Then txtImporto.Text = txtImporto.Text.Replace(".", ",")

        ' When Len2 returns zero, the field is treated as empty and becomes 0. With two decimal
        ' places under a comma-decimal culture, it is then shown as 0,00.
        If Len2(txtImporto.Text) = 0 Then
            Valuta = 0
        Else
            ' A lone comma is not a number, so it is caught here and treated as zero instead of
            ' reaching the conversion below.
            If txtImporto.Text = "," Then
                Valuta = 0
            Else
                ' This String-to-Decimal conversion uses the current culture. Under a
                ' culture with comma decimals and dot grouping, "1.500,5" becomes 1500.5. Text
                ' that is not a number is treated as zero instead of throwing out of this
                ' handler.
                If Not Decimal.TryParse(txtImporto.Text, Valuta) Then Valuta = 0
            End If
        End If

        ' Writes the value back with SQL_intNumDecPrz decimal places and the culture's digit
        ' grouping. With two decimals, 1500.5 appears as 1.500,50. Under the same culture that
        ' text converts back to 1500.5 the next time the field loses focus, so leaving the field
        ' again does not change it.
        txtImporto.Text = FormatNumber(Valuta, SQL_intNumDecPrz)
    End Sub

    Private Sub txtImportoCauzione_GotFocus(sender As Object, e As EventArgs) Handles txtImportoCauzione.GotFocus
        YellowColor(txtImportoCauzione)
    End Sub

    Private Sub txtImportoCauzione_LostFocus(sender As Object, e As EventArgs) Handles txtImportoCauzione.LostFocus
        ' Uses the same empty, lone-comma and conversion steps as txtImporto_LostFocus. The two
        ' copies must change together to keep the amount and the deposit read and shown alike.
        Dim Valuta As Decimal

        WhiteColor(txtImportoCauzione)
        If InStr(txtImportoCauzione.Text, ",") = 0 And Len(txtImportoCauzione.Text) - InStrRev(txtImportoCauzione.Text, ".") <> 3 Then txtImportoCauzione.Text = txtImportoCauzione.Text.Replace(".", ",")

        ' As for the amount, when Len2 returns zero the deposit becomes 0 rather than being left
        ' blank.
        If Len2(txtImportoCauzione.Text) = 0 Then
            Valuta = 0
        Else
            If txtImportoCauzione.Text = "," Then
                Valuta = 0
            Else
                If Not Decimal.TryParse(txtImportoCauzione.Text, Valuta) Then Valuta = 0
            End If
        End If

        ' The deposit is shown with the same SQL_intNumDecPrz decimal count as the amount.
        txtImportoCauzione.Text = FormatNumber(Valuta, SQL_intNumDecPrz)
    End Sub

    ''' <summary>
    ''' The remaining contract fields (jurisdiction, notes, delivery place, date and time) only
    ''' switch their highlight and have no checking or reformatting.
    ''' </summary>
    Private Sub txtForoCompetente_GotFocus(sender As Object, e As EventArgs) Handles txtForoCompetente.GotFocus
        YellowColor(txtForoCompetente)
    End Sub

    Private Sub txtForoCompetente_LostFocus(sender As Object, e As EventArgs) Handles txtForoCompetente.LostFocus
        WhiteColor(txtForoCompetente)
    End Sub

    Private Sub txtNoteGeneriche_GotFocus(sender As Object, e As EventArgs) Handles txtNoteGeneriche.GotFocus
        YellowColor(txtNoteGeneriche)
    End Sub

    Private Sub txtNoteGeneriche_LostFocus(sender As Object, e As EventArgs) Handles txtNoteGeneriche.LostFocus
        WhiteColor(txtNoteGeneriche)
    End Sub

    Private Sub txtLuogoConsegna_GotFocus(sender As Object, e As EventArgs) Handles txtLuogoConsegna.GotFocus
        YellowColor(txtLuogoConsegna)
    End Sub

    Private Sub txtLuogoConsegna_LostFocus(sender As Object, e As EventArgs) Handles txtLuogoConsegna.LostFocus
        WhiteColor(txtLuogoConsegna)
    End Sub

    ''' <summary>
    ''' The delivery date's MaskedTextBox gets the same YellowColor call as the plain text boxes.
    ''' </summary>
    Private Sub txtDataConsegna_GotFocus(sender As Object, e As EventArgs) Handles txtDataConsegna.GotFocus
        YellowColor(txtDataConsegna)
    End Sub

    Private Sub txtDataConsegna_LostFocus(sender As Object, e As EventArgs) Handles txtDataConsegna.LostFocus
        WhiteColor(txtDataConsegna)
    End Sub

    ''' <summary>
    ''' The delivery time is a plain TextBox: any text is accepted, and leaving the field only
    ''' clears its highlight.
    ''' </summary>
    Private Sub txtOraConsegna_GotFocus(sender As Object, e As EventArgs) Handles txtOraConsegna.GotFocus
        YellowColor(txtOraConsegna)
    End Sub

    Private Sub txtOraConsegna_LostFocus(sender As Object, e As EventArgs) Handles txtOraConsegna.LostFocus
        WhiteColor(txtOraConsegna)
    End Sub

    Private Sub cmbTipoVeicolo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTipoVeicolo.SelectedIndexChanged

    End Sub
End Class
