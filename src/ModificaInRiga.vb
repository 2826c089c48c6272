''' <summary>
''' Modifica di una riga della griglia dettagli di Form_Documenti (voce "Modifica riga" del menu
''' della griglia). Il documento imposta numRigaDoc e intIDTipoDocAttivo, passa i valori della riga
''' con VisArticolo e apre la finestra; Conferma riscrive la riga (descrizione, codice, U.M.,
''' quantità, prezzi, sconti, aliquota, magazzino e tipo di conto) con i metodi del documento, che
''' dopo la chiusura ricalcola gli importi della riga.
''' </summary>
Public Class ModificaInRiga

    Public numRigaDoc As Integer
    Public intIDTipoDocAttivo As Integer

    Dim intIDMagazzinoRiga As Integer
    Dim intIDCodIvaRiga As Integer
    Dim intIDTipoContoRiga As Integer
    ''' <summary>False mentre Load riempie i campi, così i ricalcoli dei prezzi non partono.</summary>
    Dim bitAvviaCalcolo As Boolean

    ''' <summary>Valori attuali della riga; i prezzi sono quello IVA esclusa a 4 decimali e quello IVA inclusa.</summary>
    Public Sub VisArticolo(ByVal strDescrizione As String, ByVal strCodArticolo As String, ByVal strUM As String, ByVal intIDMagazzino As Integer,
                           ByVal valQta As Decimal, ByVal intIDCodIva As Integer, ByVal valPrzUnit As Decimal, ByVal valPrzIvato As Decimal,
                           ByVal valSc1 As Decimal, ByVal valSc2 As Decimal, ByVal valSc3 As Decimal, ByVal intIDTipoConto As Integer, ByVal strCategoria As String)
        txtDescrizione.Text = strDescrizione
        txtCodArticolo.Text = strCodArticolo
        txtUM.Text = strUM
        txtCategoria.Text = strCategoria
        txtQta.Text = Convert.ToString(valQta)
        txtPrzUnit.Text = FormatNumber(valPrzUnit, 4)
        txtPrzIvato.Text = FormatNumber(valPrzIvato, SQL_intNumDecPrz())
        txtSc1.Text = Convert.ToString(valSc1)
        txtSc2.Text = Convert.ToString(valSc2)
        txtSc3.Text = Convert.ToString(valSc3)
        intIDMagazzinoRiga = intIDMagazzino
        intIDCodIvaRiga = intIDCodIva
        intIDTipoContoRiga = intIDTipoConto
    End Sub

    Private Sub ModificaInRiga_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = IconaProgramma()
        LegaComboConVoceVuota(cmbMagazzino, SQL_DSTabMagazzini(Nothing).Tables(0), "Magazzino", "IDMagazzino", intIDMagazzinoRiga)
        LegaComboConVoceVuota(cmbIva, SQL_DSTabellaCodiciIva(Nothing).Tables(0), "Descrizione", "IDCodiceIva", intIDCodIvaRiga)
        LegaComboConVoceVuota(cmbTipoConto, DS_Tab_TipoConto(Nothing, Nothing).Tables(0), "Descrizione", "IDTipoConto", intIDTipoContoRiga)
        bitAvviaCalcolo = True
    End Sub

    ''' <summary>Il prezzo IVA inclusa segue quello IVA esclusa e l'aliquota scelta.</summary>
    Private Sub txtPrzUnit_Validated(sender As Object, e As EventArgs) Handles txtPrzUnit.Validated, cmbIva.SelectionChangeCommitted
        If Not bitAvviaCalcolo Then Exit Sub
        Dim valNetto As Decimal = DbDecimal(txtPrzUnit.Text)
        txtPrzUnit.Text = FormatNumber(valNetto, 4)
        txtPrzIvato.Text = FormatNumber(CalcoloIVA(valNetto, DbInteger(cmbIva.SelectedValue)), SQL_intNumDecPrz())
    End Sub

    ''' <summary>Un prezzo IVA inclusa scritto a mano dà il prezzo IVA esclusa per scorporo.</summary>
    Private Sub txtPrzIvato_Validated(sender As Object, e As EventArgs) Handles txtPrzIvato.Validated
        If Not bitAvviaCalcolo Then Exit Sub
        txtPrzUnit.Text = FormatNumber(scorporoIVA(DbDecimal(txtPrzIvato.Text), DbInteger(cmbIva.SelectedValue)), 4)
    End Sub

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        Close()
    End Sub

    ''' <summary>
    ''' Scrive i valori nella riga numRigaDoc del documento. L'aliquota è applicata per ultima, dopo
    ''' il prezzo IVA esclusa, perché MOdificaAliquotaInDg ricava da questo il prezzo IVA inclusa e
    ''' ricalcola la riga.
    ''' </summary>
    Private Sub btnConferma_Click(sender As Object, e As EventArgs) Handles btnConferma.Click
        If Len2(txtDescrizione.Text) = 0 Then
            MessageBoxAutoClose.Show("Inserire la descrizione!", "attenzione")
            txtDescrizione.Focus()
            Exit Sub
        End If
        If Not TypeOf Owner Is Form_Documenti Then Close() : Exit Sub
        Dim frmDoc As Form_Documenti = CType(Owner, Form_Documenti)
        Dim dg As DataGridView = frmDoc.dgDettagli
        Dim valNetto As Decimal = DbDecimal(txtPrzUnit.Text)

        dg.Item("Descrizione", numRigaDoc).Value = Trim(txtDescrizione.Text)
        dg.Item("CodArticolo", numRigaDoc).Value = Trim(txtCodArticolo.Text)
        dg.Item("UnitàM", numRigaDoc).Value = Trim(txtUM.Text)
        dg.Item("Quantità", numRigaDoc).Value = DbDecimal(txtQta.Text)
        dg.Item("PrzUnit4dec", numRigaDoc).Value = Math.Round(valNetto, 4)
        dg.Item("PrzIvaEscl", numRigaDoc).Value = Math.Round(valNetto, SQL_intNumDecPrz(), MidpointRounding.AwayFromZero)
        dg.Item("Sconto1", numRigaDoc).Value = DbDecimal(txtSc1.Text)
        dg.Item("Sconto2", numRigaDoc).Value = DbDecimal(txtSc2.Text)
        dg.Item("Sconto3", numRigaDoc).Value = DbDecimal(txtSc3.Text)

        Dim intIDMag As Integer = DbInteger(cmbMagazzino.SelectedValue)
        If intIDMag <> intIDMagazzinoRiga Then frmDoc.ModificaMagazzinoInDg(intIDMag, cmbMagazzino.Text, numRigaDoc)
        frmDoc.ModificaTipoContoInDg(DbInteger(cmbTipoConto.SelectedValue), cmbTipoConto.Text, numRigaDoc)
        frmDoc.MOdificaAliquotaInDg(DbInteger(cmbIva.SelectedValue), cmbIva.Text, numRigaDoc)

        DialogResult = DialogResult.OK
        Close()
    End Sub

End Class
