''' <summary>
''' Inserimento libero di righe in un documento (Form_Documenti, FormSkIntervento, VBTouch_Screen):
''' una voce scritta a mano, senza articolo di anagrafica e senza movimento di magazzino
''' (IDarticolo 0, tipologia 5 "servizio senza magazzino"), con descrizione, quantità, prezzo,
''' sconto e aliquota. Il documento chiama Visualizza e apre la finestra; ogni Inserisci aggiunge
''' una riga alla griglia dei dettagli del documento (Owner) e la ricalcola, e la finestra resta
''' aperta per la voce successiva.
''' </summary>
Public Class InsArticoliManuale

    Dim intIDDocAttivo As Integer
    Dim intIDTipoDocAttivo As Integer
    Dim intIDClienteAttivo As Integer
    Dim intAnnoDocAttivo As Integer
    Dim bitAvviaCalcolo As Boolean
    Dim intRigheInserite As Integer

    Public Sub Visualizza(ByVal intIDDoc As Integer, ByVal intIDTipoDoc As Integer, ByVal intIDCliente As Integer, ByVal intIDAnnoDoc As Integer)
        intIDDocAttivo = intIDDoc
        intIDTipoDocAttivo = intIDTipoDoc
        intIDClienteAttivo = intIDCliente
        intAnnoDocAttivo = intIDAnnoDoc
    End Sub

    ''' <summary>
    ''' L'aliquota proposta è quella predefinita del cliente se ha l'opzione "IVA predefinita",
    ''' altrimenti quella predefinita dell'archivio.
    ''' </summary>
    Private Sub InsArticoliManuale_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = IconaProgramma()
        Dim intIDCodIva As Integer = SQL_RicavaIDCodIvaPredef()
        If intIDClienteAttivo <> 0 AndAlso cl.sqlScalar_bit("SELECT SelezionataIVA FROM ANAGRAFICA WHERE IDAnagrafica = '" & intIDClienteAttivo & "'") Then
            intIDCodIva = SQL_IvaPredefinitaCliente(intIDClienteAttivo)
        End If
        LegaComboConVoceVuota(cmbIva, SQL_DSTabellaCodiciIva(Nothing).Tables(0), "Descrizione", "IDCodiceIva", intIDCodIva)
        If intAnnoDocAttivo = 0 Then intAnnoDocAttivo = Today.Year
        PulisciCampi()
        bitAvviaCalcolo = True
    End Sub

    Private Sub PulisciCampi()
        txtDescrizione.Clear()
        txtCodArticolo.Clear()
        txtUM.Clear()
        txtQta.Text = "1"
        txtSconto1.Text = "0"
        txtPrezzo.Text = FormatNumber(0, 4)
        txtPrezzoIvato.Text = FormatNumber(0, SQL_intNumDecPrz())
        txtDescrizione.Focus()
    End Sub

    ''' <summary>Il prezzo IVA inclusa segue quello IVA esclusa e l'aliquota.</summary>
    Private Sub txtPrezzo_Validated(sender As Object, e As EventArgs) Handles txtPrezzo.Validated, cmbIva.SelectionChangeCommitted
        If Not bitAvviaCalcolo Then Exit Sub
        Dim valNetto As Decimal = DbDecimal(txtPrezzo.Text)
        txtPrezzo.Text = FormatNumber(valNetto, 4)
        txtPrezzoIvato.Text = FormatNumber(CalcoloIVA(valNetto, DbInteger(cmbIva.SelectedValue)), SQL_intNumDecPrz())
    End Sub

    ''' <summary>Un prezzo IVA inclusa scritto a mano dà il prezzo IVA esclusa per scorporo.</summary>
    Private Sub txtPrezzoIvato_Validated(sender As Object, e As EventArgs) Handles txtPrezzoIvato.Validated
        If Not bitAvviaCalcolo Then Exit Sub
        txtPrezzo.Text = FormatNumber(scorporoIVA(DbDecimal(txtPrezzoIvato.Text), DbInteger(cmbIva.SelectedValue)), 4)
    End Sub

    Private Sub btnInserisci_Click(sender As Object, e As EventArgs) Handles btnInserisci.Click
        If Len2(txtDescrizione.Text) = 0 Then
            MessageBoxAutoClose.Show("Inserire la descrizione!", "attenzione")
            txtDescrizione.Focus()
            Exit Sub
        End If
        If DbDecimal(txtQta.Text) <= 0 Then
            MessageBoxAutoClose.Show("Inserire una quantità valida.", "attenzione")
            txtQta.Focus()
            Exit Sub
        End If
        If AggiungiRiga() Then
            intRigheInserite += 1
            lblInfo.Text = "Righe inserite: " & intRigheInserite
            PulisciCampi()
        End If
    End Sub

    ''' <summary>
    ''' Aggiunge la riga alla griglia dei dettagli del documento chiamante (le tre griglie hanno le
    ''' stesse colonne) e la formatta e ricalcola con i metodi del documento; False se il chiamante
    ''' non è un documento.
    ''' </summary>
    Function AggiungiRiga() As Boolean
        Dim dg As DataGridView
        Dim formattaLotti As Action(Of Integer, Integer)
        Dim formattaPrezzi As Action(Of Integer)
        Dim ricalcola As Action(Of Integer)
        If TypeOf Owner Is Form_Documenti Then
            Dim f As Form_Documenti = CType(Owner, Form_Documenti)
            dg = f.dgDettagli : formattaLotti = AddressOf f.FormattaCellaLottiEScadenze
            formattaPrezzi = AddressOf f.FormattaCellaPrezziEImporti : ricalcola = AddressOf f.CalcoliInDettagli
        ElseIf TypeOf Owner Is FormSkIntervento Then
            Dim f As FormSkIntervento = CType(Owner, FormSkIntervento)
            dg = f.dgDettagli : formattaLotti = AddressOf f.FormattaCellaLottiEScadenze
            formattaPrezzi = AddressOf f.FormattaCellaPrezziEImporti : ricalcola = AddressOf f.CalcoliInDettagli
        ElseIf TypeOf Owner Is VBTouch_Screen Then
            Dim f As VBTouch_Screen = CType(Owner, VBTouch_Screen)
            dg = f.dgDettagli : formattaLotti = AddressOf f.FormattaCellaLottiEScadenze
            formattaPrezzi = AddressOf f.FormattaCellaPrezziEImporti : ricalcola = AddressOf f.CalcoliInDettagli
        Else
            Return False
        End If

        Dim intIDCodIva As Integer = DbInteger(cmbIva.SelectedValue)
        Dim valNetto As Decimal = DbDecimal(txtPrezzo.Text)
        Dim r As Integer = dg.RowCount
        dg.Rows.Add()
        ImpostaCella(dg, r, "IDDocumento", intIDDocAttivo)
        ImpostaCella(dg, r, "CodArticolo", Trim(txtCodArticolo.Text))
        ImpostaCella(dg, r, "Descrizione", Trim(txtDescrizione.Text))
        ImpostaCella(dg, r, "UnitàM", Trim(txtUM.Text))
        ImpostaCella(dg, r, "Quantità", DbDecimal(txtQta.Text))
        ImpostaCella(dg, r, "IDCodIva", intIDCodIva)
        ImpostaCella(dg, r, "AliquotaIVA", If(intIDCodIva = 0, "Selezionare Aliquota", SQL_RicavaDescrIva(intIDCodIva) & "  (Apri...)"))
        ImpostaCella(dg, r, "Listino", 0)
        ImpostaCella(dg, r, "ModListino", "")
        ImpostaCella(dg, r, "IDTipoConto", 0)
        ImpostaCella(dg, r, "colTipoConto", "Tipo di Conto  (Apri...)")
        ImpostaCella(dg, r, "Magazzino", "")
        ImpostaCella(dg, r, "colIDMagazzino", 0)
        ImpostaCella(dg, r, "PrzUnit4dec", Math.Round(valNetto, 4))
        ImpostaCella(dg, r, "PrzIvaEscl", Math.Round(valNetto, SQL_intNumDecPrz(), MidpointRounding.AwayFromZero))
        ImpostaCella(dg, r, "PrzIvaIncl", CalcoloIVA(valNetto, intIDCodIva))
        ImpostaCella(dg, r, "Sconto1", DbDecimal(txtSconto1.Text))
        ImpostaCella(dg, r, "Sconto2", 0D)
        ImpostaCella(dg, r, "Sconto3", 0D)
        ImpostaCella(dg, r, "IDarticolo", 0)
        ImpostaCella(dg, r, "Anno", intAnnoDocAttivo)
        ImpostaCella(dg, r, "IDCategorie", 0)
        ImpostaCella(dg, r, "Provv", 0)
        ImpostaCella(dg, r, "percentRic", 0)
        ImpostaCella(dg, r, "prezzoAcquisto", 0)
        ImpostaCella(dg, r, "przAcquistoIvato", 0)
        ImpostaCella(dg, r, "CalcRitAcconto", False)
        ImpostaCella(dg, r, "IDTipologiaArt", 5)

        formattaLotti(r, 5)
        formattaPrezzi(r)
        ricalcola(r)
        dg.Refresh()
        Return True
    End Function

    Private Sub ImpostaCella(ByVal dg As DataGridView, ByVal intRiga As Integer, ByVal strColonna As String, ByVal valore As Object)
        If dg.Columns.Contains(strColonna) Then dg.Item(strColonna, intRiga).Value = valore
    End Sub

    Private Sub btnEsci_Click(sender As Object, e As EventArgs) Handles btnEsci.Click
        Close()
    End Sub

End Class
