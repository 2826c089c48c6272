Imports System.Data.SqlClient
Imports System.Drawing.Printing

Partial Public Class Form_Articoli
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns the typed list price, purchase price, supplier discounts and VAT code into discounted
    ''' purchase prices. It can also work backwards from a list price and a purchase price to the
    ''' first supplier discount, and it lists the article's supplier discounts, prints barcodes and
    ''' saves the article. Saving branches on two flags. When bitInserimentoDaDoc is set,
    ''' RegistraEInserisciInDOc checks, saves and adds the article with quantity 1 to the open
    ''' document. Otherwise the article is saved and, if bitMOdificaDaDoc is set, the discounts are
    ''' pushed into the owner form's current row. The form's text boxes are the shared state:
    ''' PrezzoAcquistoScontato rewrites the price boxes that lnkCalcolaSconto_Click and the save
    ''' paths later read.
    ''' </summary>
    Public bitInserimentoDaDoc As Boolean
    ''' <summary>
    ''' When true, btnRegArt_Click asks after saving whether the owner form's current document row
    ''' should be refreshed with this article's discounts.
    ''' </summary>
    Dim bitMOdificaDaDoc As Boolean
    ''' <summary>
    ''' Gate for RegistraEInserisciInDOc: while it is False that method returns without checking,
    ''' saving or inserting anything.
    ''' </summary>
    Dim Registra As Boolean

    ''' <summary>
    ''' Chains the three supplier discounts onto the purchase price, then fills three boxes: the
    ''' discounted price at 4 decimals, the same price at SQL_intNumDecPrz decimals, and the
    ''' VAT-inclusive price. The VAT rate comes from the integer SelectedValue of cmbCodiceIVA, so
    ''' the combo must hold a value that converts to Int32. Example: price 100 with discounts 10 and
    ''' 5 gives 90, then 85.5, so txtPrzSc4Dec shows 85.5000 before VAT is applied.
    ''' </summary>
    Public Sub PrezzoAcquistoScontato()
        '--------------------------------------------------------------------------
        ' VE_DESCRIZ                                                             |
        ' calcolo prezzo articolo con sconti e iva inclusa                      |
        '--------------------------------------------------------------------------
        Dim IVA As Integer = Convert.ToInt32(cmbCodiceIVA.SelectedValue)
        Dim przAcq As Decimal
        ' A blank box counts as zero. Non-blank text that is not numeric in the current culture
        ' makes CDec throw, which ends the whole calculation.
        If Len2(txtPrzAcq4Dec.Text) = 0 Then
            przAcq = 0
        Else
            przAcq = CDec(txtPrzAcq4Dec.Text)
        End If

        'SCONTI fornitore *********************************************************
        Dim SC1, SC2, SC3, przScontato As Decimal
        ' Each supplier discount is read the same way: blank means 0%, so an empty box leaves the
        ' price unchanged at that step.
        If Len2(txtScForn1.Text) = 0 Then
            SC1 = 0
        Else
            SC1 = CDec(txtScForn1.Text)
        End If

        If Len2(txtScForn2.Text) = 0 Then
            SC2 = 0
        Else
            SC2 = CDec(txtScForn2.Text)
        End If

        If Len2(txtScForn3.Text) = 0 Then
            SC3 = 0
        Else
            SC3 = CDec(txtScForn3.Text)
        End If
        ' Cascaded rather than summed: each discount applies to the price left by the previous
        ' one, via CalcPrzScontato.
        przScontato = CalcPrzScontato(przAcq, SC1, SC2, SC3)
        txtPrzSc4Dec.Text = FormatNumber(przScontato, 4)

        ' This display copy is rounded to the configured price decimals, then read back into
        ' _przAcqSc so that later steps use the rounded value.
        txtPrzAcqSc.Text = FormatNumber(przScontato, SQL_intNumDecPrz)
        Dim _przAcqSc As Decimal
        If Len2(txtPrzAcqSc.Text) = 0 Then
            _przAcqSc = 0
        Else
            _przAcqSc = CDec(txtPrzAcqSc.Text)
        End If
        ' txtPrzSc4Dec was filled a few lines earlier, so the else branch normally runs. There VAT
        ' is applied to the 4-decimal price, and only the result is rounded to display decimals.
        If Len2(txtPrzSc4Dec.Text) = 0 Then
            txtPrzAcqScIvato.Text = FormatNumber(CalcoloIVA(_przAcqSc, IVA), SQL_intNumDecPrz)
        Else
            '****************************************************************************************758**008a
            txtPrzAcqScIvato.Text = FormatNumber(CalcoloIVA(CDec(txtPrzSc4Dec.Text), IVA), SQL_intNumDecPrz)

        End If
        ' Rewrites the display price with the already rounded value, so the box always shows
        ' exactly SQL_intNumDecPrz decimals.
        txtPrzAcqSc.Text = FormatNumber(_przAcqSc, SQL_intNumDecPrz)
        ' Finally replaces the 4-decimal price with one obtained by removing VAT from the rounded
        ' gross price. The stored net value therefore matches the gross price the user sees, even
        ' if it differs in the last decimals from the value written earlier.
        txtPrzSc4Dec.Text = FormatNumber(scorporoIVA(CDec(txtPrzAcqScIvato.Text), IVA), 4)
    End Sub

    ''' <summary>
    ''' Applies three percentage discounts in sequence, each to the result of the previous one.
    ''' Example: 100 with 10, 5 and 0 gives 90, then 85.5, then 85.5. A 0 leaves the price as it is
    ''' and 100 takes it to zero. The discount parameters are Single and are converted to Decimal
    ''' before each step.
    ''' </summary>
    Public Function CalcPrzScontato(przListinoCostruttore As Decimal, valSc1 As Single, valsc2 As Single, valsc3 As Single) As Decimal
        Dim Sconto1 As Decimal
        'calcolo sconto 1
        Sconto1 = (przListinoCostruttore - ((przListinoCostruttore * CDec(valSc1)) / 100))
        'calcolo sconto 2
        Dim sconto2 As Decimal
        sconto2 = Sconto1 - ((Sconto1 * CDec(valsc2)) / 100)
        'calcolo sconto 3
        Dim sconto3 As Decimal
        sconto3 = CDec(sconto2 - ((sconto2 * CDec(valsc3)) / 100))
        Return sconto3
    End Function

    ''' <summary>
    ''' Binds dgElencoSconti to the supplier-discount list that SQL_DSElencoScontiFornitore returns
    ''' for the article, reading the table named MovimentazioneArticoli. The two price columns share
    ''' one style: numbers use the configured price decimals and null cells display as 0.
    ''' </summary>
    Public Sub VisualizzaSconti(intIDArt As Integer)
        Dim VisibileSoloTabFatt = "5"
        Dim stile As New DataGridViewCellStyle()
        stile.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular, GraphicsUnit.Point, 0)
        stile.Format = "N" + CStr(SQL_intNumDecPrz)
        stile.NullValue = "0"
        '---------------------------------------------------------------------------------------
        col_PrzListinoCostruttore.DefaultCellStyle = stile
        col_PrzAcqScontato.DefaultCellStyle = stile

        ' With auto-generation off, only the designer-defined columns appear; each must match a
        ' column of the returned table through its DataPropertyName.
        dgElencoSconti.AutoGenerateColumns = False
        dgElencoSconti.DataSource = SQL_DSElencoScontiFornitore(intIDArt, Nothing, VisibileSoloTabFatt)
        dgElencoSconti.DataMember = "MovimentazioneArticoli"

    End Sub

    ''' <summary>
    ''' Only a right click does anything, opening the column-visibility form for this form; every
    ''' other mouse button is ignored.
    ''' </summary>
    Private Sub dgElencoSconti_MouseClick(sender As Object, e As MouseEventArgs) Handles dgElencoSconti.MouseClick
        Select Case e.Button
            Case Windows.Forms.MouseButtons.Left
                Exit Sub
            Case Windows.Forms.MouseButtons.None
                Exit Sub
            Case Windows.Forms.MouseButtons.Right
                visMostraCOlonne(Me, "")
            Case Windows.Forms.MouseButtons.Middle
                Exit Sub
            Case Windows.Forms.MouseButtons.XButton1

            Case Windows.Forms.MouseButtons.XButton2

        End Select
    End Sub

    ''' <summary>
    ''' Derives the first supplier discount as (list price − purchase price) × 100 / list price,
    ''' rounded to 2 decimals. Example: list price 200 and purchase price 150 give 25.00 in
    ''' txtScForn1. A zero or blank list price stops with a message, which also prevents division by
    ''' zero. A blank purchase box counts as 0 and gives 100%, while a typed zero is refused.
    ''' </summary>
    Private Sub lnkCalcolaSconto_Click(sender As Object, e As EventArgs) Handles lnkCalcolaSconto.Click
        '----------------------------------------------------------------------
        'calcolo la % di sconto                                               |
        '----------------------------------------------------------------------
        Dim przListinoCostr As Decimal
        If Len2(txtPrzListinoCostr.Text) = 0 Then
            przListinoCostr = 0
        Else
            przListinoCostr = Convert.ToDecimal(txtPrzListinoCostr.Text)
        End If
        If przListinoCostr = 0 Then
            MessageBoxAutoClose.Show("Prezzo costruttore non inserito!", "attenzione")
            Exit Sub
        End If
        Dim przAcq As Decimal
        If Len2(txtPrzAcqSc.Text) = 0 Then
            przAcq = 0
        Else
            przAcq = Convert.ToDecimal(txtPrzAcqSc.Text)
            If przAcq = 0 Then
                MessageBoxAutoClose.Show("Prezzo Acquisto non inserito!", "attenzione")
                Exit Sub
            End If
        End If
        Dim SC2, SC3, percSc As Decimal
        If Len2(txtScForn2.Text) = 0 Then
            SC2 = 0
        Else
            ' Assigning the text straight to a Decimal relies on implicit string conversion, so
            ' non-numeric text throws here.
            SC2 = txtScForn2.Text
        End If
        If Len2(txtScForn3.Text) = 0 Then
            SC3 = 0
        Else
            SC3 = txtScForn3.Text
        End If
        ' When discount 2 or 3 is filled, the user has to confirm before discount 1 is
        ' recalculated from the full difference. On Yes txtScForn1 is rewritten and discounts 2
        ' and 3 are zeroed; on No nothing changes.
        If SC2 <> 0 Or SC3 <> 0 Then
            If MessageBox.Show("La percentuale di sconto verrà calcolata solo sul primo, " & vbCrLf & "gli sconti successivi verranno azzerati" & vbCrLf & vbCrLf & "Proseguire?", "Attenzione", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = vbYes Then
                percSc = CDec(((przListinoCostr - przAcq) * 100) / przListinoCostr)
                txtScForn1.Text = FormatNumber(percSc, 2)
                txtScForn2.Text = FormatNumber(0, 2)
                txtScForn3.Text = FormatNumber(0, 2)
            End If
        Else
            percSc = CDec(((przListinoCostr - przAcq) * 100) / przListinoCostr)
            txtScForn1.Text = FormatNumber(percSc, 2)
        End If
    End Sub

    ''' <summary>
    ''' Saves the article along one of two paths. Insert-into-document mode hands everything to
    ''' RegistraEInserisciInDOc. Normal mode saves, refreshes the description and, when editing from
    ''' a document, offers to push the discounts back into the owner form's current row.
    ''' </summary>
    Private Sub btnRegArt_Click(sender As Object, e As EventArgs) Handles btnRegArt.Click
        '----------------------------------------------
        ' per App Web.auto aggiorno 16/05/2023        |
        '----------------------------------------------
        If bitModalitàWeb Then
            If Len2(txtCodArticolo.Text) = 0 Then
                MessageBoxAutoClose.Show("Codice Articolo non inserito!", "attenzione")
                txtCodArticolo.Focus()
                Exit Sub
            End If
        End If

        ' The document-insert path does its own checks and saving, so nothing after this point
        ' runs for it.
        If bitInserimentoDaDoc Then
            RegistraEInserisciInDOc()
            Exit Sub
        End If

        InserisciModificaArticolo()
        PopolaTxtDescrizione()


        If bitMOdificaDaDoc Then
            If MessageBox.Show("L'articolo è stato modificato" & vbCrLf & "Aggiornare i dati nel documento?", "Conferma modifica articolo in documento", MessageBoxButtons.YesNo) = vbYes Then
                Dim frmOwner As String
                ' The owner's form name picks which concrete form type Me.Owner is cast to. The
                ' form must therefore have been opened with an owner, and that owner must have one
                ' of the names listed below.
                frmOwner = Me.Owner.Name
                Select Case frmOwner
                    Case "Form_FattCaricoMagazzino"
                        Dim i As Integer = 0
                        ' The row to refresh is the owner grid's current cell row, so the owner
                        ' must still have a current cell when the user saves here.
                        i = CType(Me.Owner, Form_FattCaricoMagazzino).dgDettagli.CurrentCell.RowIndex

                        Dim intIDMagazzino As Integer
                        '-----------------------
                        'sconti fornitore      |
                        '-----------------------
                        Dim dclQuantita As Single
                        Dim ValScConto1, ValScConto2, ValScConto3 As Single
                        If Len2(txtScForn1.Text) = 0 Then
                            ValScConto1 = 0
                        Else
                            ValScConto1 = CSng(txtScForn1.Text)
                        End If
                        If Len2(txtScForn2.Text) = 0 Then
                            ValScConto2 = 0
                        Else
                            ValScConto2 = CSng(txtScForn2.Text)
                        End If
                        If Len2(txtScForn3.Text) = 0 Then
                            ValScConto3 = 0
                        Else
                            ValScConto3 = CSng(txtScForn3.Text)
                        End If

                        ' The owner's bitmodificaInRiga and numRIgaDaMdificare are set before
                        ' VerificaTipologiaArt and the flag is cleared afterwards. This tells the
                        ' owner to rewrite that existing row instead of adding one, so the order
                        ' of these assignments matters.
                        CType(Me.Owner, Form_FattCaricoMagazzino).bitmodificaInRiga = True
                        CType(Me.Owner, Form_FattCaricoMagazzino).numRIgaDaMdificare = i

                        CType(Me.Owner, Form_FattCaricoMagazzino).valSc1Forn = ValScConto1
                        CType(Me.Owner, Form_FattCaricoMagazzino).valSc2Forn = ValScConto2
                        CType(Me.Owner, Form_FattCaricoMagazzino).valSc3Forn = ValScConto3
                        ' Quantity and warehouse are read back from the row itself, so the
                        ' refreshed row keeps the values the user already had.
                        dclQuantita = CType(Me.Owner, Form_FattCaricoMagazzino).dgDettagli.Item("Quantità", i).Value
                        intIDMagazzino = CType(Me.Owner, Form_FattCaricoMagazzino).dgDettagli.Item("colIDMagazzino", i).Value
                        CType(Me.Owner, Form_FattCaricoMagazzino).VerificaTipologiaArt(intIDArticolo, intIDMagazzino, dclQuantita)
                        CType(Me.Owner, Form_FattCaricoMagazzino).bitmodificaInRiga = False


                    ' Same steps as for the purchase invoice: only supplier discounts are passed,
                    ' on the owner's current row.
                    Case "Form_DDTFornitori"
                        Dim i As Integer = 0
                        i = CType(Me.Owner, Form_DDTFornitori).dgDettagli.CurrentCell.RowIndex

                        Dim intIDMagazzino As Integer
                        '-----------------------
                        'sconti fornitore      |
                        '-----------------------
                        Dim dclQuantita As Single
                        Dim ValScConto1, ValScConto2, ValScConto3 As Single
                        If Len2(txtScForn1.Text) = 0 Then
                            ValScConto1 = 0
                        Else
                            ValScConto1 = CSng(txtScForn1.Text)
                        End If
                        If Len2(txtScForn2.Text) = 0 Then
                            ValScConto2 = 0
                        Else
                            ValScConto2 = CSng(txtScForn2.Text)
                        End If
                        If Len2(txtScForn3.Text) = 0 Then
                            ValScConto3 = 0
                        Else
                            ValScConto3 = CSng(txtScForn3.Text)
                        End If
                        '--------------abilito solo il caricamento dei vaolri------------------
                        CType(Me.Owner, Form_DDTFornitori).bitmodificaInRiga = True
                        CType(Me.Owner, Form_DDTFornitori).numRIgaDaMdificare = i
                        CType(Me.Owner, Form_DDTFornitori).valSc1Forn = ValScConto1
                        CType(Me.Owner, Form_DDTFornitori).valSc2Forn = ValScConto2
                        CType(Me.Owner, Form_DDTFornitori).valSc3Forn = ValScConto3
                        dclQuantita = CType(Me.Owner, Form_DDTFornitori).dgDettagli.Item("Quantità", i).Value
                        intIDMagazzino = CType(Me.Owner, Form_DDTFornitori).dgDettagli.Item("colIDMagazzino", i).Value
                        CType(Me.Owner, Form_DDTFornitori).VerificaTipologiaArt(intIDArticolo, intIDMagazzino, dclQuantita)
                        CType(Me.Owner, Form_DDTFornitori).bitmodificaInRiga = False
                    ' Sales documents get both discount sets. The ValScContoVend variables hold
                    ' the supplier boxes and go to valSc*Forn, while ValScConto holds the sale
                    ' boxes and goes to valSc*Vend.
                    Case "Form_Documenti"
                        Dim i As Integer = 0
                        'richiamiil modulo form documenti e mi recupera il numero di riga da passare come parametro 
                        i = CType(Me.Owner, Form_Documenti).dgDettagli.CurrentCell.RowIndex

                        Dim intIDMagazzino As Integer
                        '-----------------------
                        'sconti fornitore      |
                        '-----------------------
                        Dim dclQuantita As Single
                        Dim ValScContoVend1, ValScContovend2, ValScContoVend3 As Single

                        If Len2(txtScForn1.Text) = 0 Then
                            ValScContoVend1 = 0
                        Else
                            ValScContoVend1 = CSng(txtScForn1.Text)
                        End If
                        If Len2(txtScForn2.Text) = 0 Then
                            ValScContovend2 = 0
                        Else
                            ValScContovend2 = CSng(txtScForn2.Text)
                        End If
                        If Len2(txtScForn3.Text) = 0 Then
                            ValScContoVend3 = 0
                        Else
                            ValScContoVend3 = CSng(txtScForn3.Text)
                        End If
                        '-----------------------
                        'sconti vendita        |
                        '-----------------------
                        Dim ValScConto1, ValScConto2, ValScConto3 As Single

                        If Len2(txtSc1.Text) = 0 Then
                            ValScConto1 = 0
                        Else
                            ValScConto1 = CSng(txtSc1.Text)
                        End If
                        If Len2(txtSc2.Text) = 0 Then
                            ValScConto2 = 0
                        Else
                            ValScConto2 = CSng(txtSc2.Text)
                        End If
                        If Len2(txtSc3.Text) = 0 Then
                            ValScConto3 = 0
                        Else
                            ValScConto3 = CSng(txtSc3.Text)
                        End If


                        '--------------abilito solo il caricamento dei vaolri------------------
                        CType(Me.Owner, Form_Documenti).bitmodificaInRiga = True
                        CType(Me.Owner, Form_Documenti).numRIgaDaMdificare = i
                        CType(Me.Owner, Form_Documenti).valSc1Vend = ValScConto1
                        CType(Me.Owner, Form_Documenti).valSc2Vend = ValScConto2
                        CType(Me.Owner, Form_Documenti).valSc3Vend = ValScConto3
                        CType(Me.Owner, Form_Documenti).valSc1Forn = ValScContoVend1
                        CType(Me.Owner, Form_Documenti).valSc2Forn = ValScContovend2
                        CType(Me.Owner, Form_Documenti).valSc3Forn = ValScContoVend3
                        dclQuantita = CType(Me.Owner, Form_Documenti).dgDettagli.Item("Quantità", i).Value
                        intIDMagazzino = CType(Me.Owner, Form_Documenti).dgDettagli.Item("colIDMagazzino", i).Value
                        CType(Me.Owner, Form_Documenti).VerificaTipologiaArt(intIDArticolo, intIDMagazzino, dclQuantita)
                        CType(Me.Owner, Form_Documenti).bitmodificaInRiga = False
                    ' The intervention sheet receives only the sale discounts from txtSc1, txtSc2
                    ' and txtSc3.
                    Case "FormSkIntervento"
                        Dim i As Integer = 0
                        'richiamiil modulo form documenti e mi recupera il numero di riga da passare come parametro 
                        i = CType(Me.Owner, FormSkIntervento).dgDettagli.CurrentCell.RowIndex

                        Dim intIDMagazzino As Integer
                        '-----------------------
                        'sconti vendita        |
                        '-----------------------
                        Dim dclQuantita As Single
                        Dim ValScConto1, ValScConto2, ValScConto3 As Single

                        If Len2(txtSc1.Text) = 0 Then
                            ValScConto1 = 0
                        Else
                            ValScConto1 = CSng(txtSc1.Text)
                        End If
                        If Len2(txtSc2.Text) = 0 Then
                            ValScConto2 = 0
                        Else
                            ValScConto2 = CSng(txtSc2.Text)
                        End If
                        If Len2(txtSc3.Text) = 0 Then
                            ValScConto3 = 0
                        Else
                            ValScConto3 = CSng(txtSc3.Text)
                        End If


                        '--------------abilito solo il caricamento dei vaolri------------------
                        CType(Me.Owner, FormSkIntervento).bitmodificaInRiga = True
                        CType(Me.Owner, FormSkIntervento).numRIgaDaMdificare = i

                        CType(Me.Owner, FormSkIntervento).valSc1Vend = ValScConto1
                        CType(Me.Owner, FormSkIntervento).valSc2Vend = ValScConto2
                        CType(Me.Owner, FormSkIntervento).valSc3Vend = ValScConto3
                        dclQuantita = CType(Me.Owner, FormSkIntervento).dgDettagli.Item("Quantità", i).Value
                        intIDMagazzino = CType(Me.Owner, FormSkIntervento).dgDettagli.Item("colIDMagazzino", i).Value
                        CType(Me.Owner, FormSkIntervento).VerificaTipologiaArt(intIDArticolo, intIDMagazzino, dclQuantita)
                        CType(Me.Owner, FormSkIntervento).bitmodificaInRiga = False

                    ' Same sale-discount refresh. This owner's VerificaTipologiaArt takes two more
                    ' arguments, passed here as False and 0.
                    Case "VBTouch_Screen"
                        Dim i As Integer = 0
                        i = CType(Me.Owner, VBTouch_Screen).dgDettagli.CurrentCell.RowIndex

                        Dim intIDMagazzino As Integer
                        '-----------------------
                        'sconti vendita        |
                        '-----------------------
                        Dim dclQuantita As Single
                        Dim ValScConto1, ValScConto2, ValScConto3 As Single

                        If Len2(txtSc1.Text) = 0 Then
                            ValScConto1 = 0
                        Else
                            ValScConto1 = CSng(txtSc1.Text)
                        End If
                        If Len2(txtSc2.Text) = 0 Then
                            ValScConto2 = 0
                        Else
                            ValScConto2 = CSng(txtSc2.Text)
                        End If
                        If Len2(txtSc3.Text) = 0 Then
                            ValScConto3 = 0
                        Else
                            ValScConto3 = CSng(txtSc3.Text)
                        End If
                        '--------------abilito solo il caricamento dei vaolri------------------
                        CType(Me.Owner, VBTouch_Screen).bitmodificaInRiga = True
                        CType(Me.Owner, VBTouch_Screen).numRIgaDaMdificare = i
                        CType(Me.Owner, VBTouch_Screen).valSc1Vend = ValScConto1
                        CType(Me.Owner, VBTouch_Screen).valSc2Vend = ValScConto2
                        CType(Me.Owner, VBTouch_Screen).valSc3Vend = ValScConto3
                        dclQuantita = CType(Me.Owner, VBTouch_Screen).dgDettagli.Item("Quantità", i).Value
                        intIDMagazzino = CType(Me.Owner, VBTouch_Screen).dgDettagli.Item("colIDMagazzino", i).Value
                        CType(Me.Owner, VBTouch_Screen).VerificaTipologiaArt(intIDArticolo, intIDMagazzino, dclQuantita, False, 0)
                        CType(Me.Owner, VBTouch_Screen).bitmodificaInRiga = False
                End Select
            End If
        End If

    End Sub

    ''' <summary>
    ''' Clears the shared selected-item value before closing, so whatever reads intElementoSel
    ''' afterwards sees no selection from this form.
    ''' </summary>
    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        intElementoSel = 0
        Me.Close()
    End Sub

    ''' <summary>
    ''' A two-state button that recognises its state only from its caption, including the line
    ''' break. The first click, on "Duplica", prepares a copy and changes the caption. Every later
    ''' click saves the current article, then prepares another copy.
    ''' </summary>
    Private Sub MnuInseriscieDuplica_Click(sender As Object, e As EventArgs) Handles MnuInseriscieDuplica.Click
        '-----------------------------------------------------------------------------------
        'funzione per il salvataggio e la duplicazione di articoli
        '-----------------------------------------------------------------------------------
        If MnuInseriscieDuplica.Text = "Salva" & vbCrLf & "e Duplica" Then
            InserisciModificaArticolo()
            NuovoArticoloPerDuplicazione()
        Else
            If MnuInseriscieDuplica.Text = "Duplica" Then
                NuovoArticoloPerDuplicazione()
                MnuInseriscieDuplica.Text = "Salva" & vbCrLf & "e Duplica"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Requires a saved article, meaning a non-empty ID other than "0". The ID is passed as text
    ''' inside a Collection to the copy-to-archives form.
    ''' </summary>
    Private Sub btnCopiaInArchivi_Click(sender As Object, e As EventArgs) Handles btnCopiaInArchivi.Click
        If Len2(txtIDArticolo.Text) = 0 Or txtIDArticolo.Text = "0" Then
            MessageBoxAutoClose.Show("Selezionare un articolo", "attenzione")
            Exit Sub
        End If
        Dim ColIn As Collection = New Collection
        ColIn.Add(txtIDArticolo.Text)
        visCopiaInArchivi(Me, "Articoli", ColIn)
    End Sub
    ''' <summary>
    ''' After deletion, the article count and the description box are refreshed so the screen no
    ''' longer reflects the removed article.
    ''' </summary>
    Private Sub btnElimina_Click(sender As Object, e As EventArgs) Handles btnElimina.Click
        Elimina()
        ConteggioTotArticoli()
        PopolaTxtDescrizione()
    End Sub
    ''' <summary>
    ''' Only a saved article can be printed. Its ID box must hold an integer, or Convert.ToInt32
    ''' throws.
    ''' </summary>
    Private Sub btnCreaBarcode_Click(sender As Object, e As EventArgs) Handles btnCreaBarcode.Click
        If Len2(txtIDArticolo.Text) = 0 Then
            MessageBoxAutoClose.Show("Registrare o caricare prima l'articolo!", "Attenzione")
            Exit Sub
        End If
        Dim intIDArt As Integer = Convert.ToInt32(txtIDArticolo.Text)
        CreaBarcode(intIDArt)
        '-------------------------------------------------------------------------------------------------
        '1042**00**2017-01-30**BARCODEnot exists
        '-------------------------------------------------------------------------------------------------
    End Sub
    ''' <summary>
    ''' Opens the barcode print form after checking the barcode against BARCODE_VARIANTI. With no
    ''' variant rows and an empty box it stops with a message. If the typed barcode differs from the
    ''' stored one, the user must confirm updating the image and the table first; answering No
    ''' cancels. With variant rows but an empty box, the print form opens with an empty barcode.
    ''' </summary>
    Public Sub CreaBarcode(intIDart As Integer)
        Dim Barcode As String
        Dim BarCodeTable As String
        ' Captured before any branch; every call to visCreaBarcodeArticoli below passes this
        ' trimmed box value.
        Barcode = Trim(txtBarcode.Text)

        '------nuovo codice 07/04/2018-----
        BarCodeTable = "SELECT IDArticolo, Barcode, Taglia AS Taglia, Colore, '', IDTaglia AS IDTaglia, IDColore AS IDColore " &
                        "FROM BARCODE_VARIANTI WHERE IDArticolo = '" & intIDart & "'"
        Dim o As New DataSet
        Dim VerBarCode As Integer
        ' Only the number of variant rows matters here: zero means the article has no stored
        ' barcode or variant.
        VerBarCode = cl._DataSet(BarCodeTable, "BARCODE_VARIANTI").Tables(0).Rows.Count

        If VerBarCode = 0 And Len2(txtBarcode.Text) = 0 Then
            MessageBoxAutoClose.Show("Nessun Codice a Barre associato all'articolo!", "attenzione")
            txtBarcode.Focus()
            Exit Sub
        End If

        If VerBarCode <> 0 Or Len2(txtBarcode.Text) <> 0 Then
            If Len2(txtBarcode.Text) <> 0 Then
                Dim Bol As Boolean
                Bol = Mod_GestBarcodeEVarianti.VerificaBarcodeModificato(intIDart, Trim(txtBarcode.Text))
                If Bol Then
                    If MessageBox.Show("Il barcode è stato modificato!" & vbCrLf & "Per proseguire è necessario aggiornare i dati in tabella" & vbCrLf & "Seleziona: " & vbCrLf & "SI -> Aggiorna il barcode in tabella e continua" & vbCrLf & "NO -> Non Aggiornare e annulla l'operazione ", "Attenzione", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = vbYes Then
                        Mod_GestBarcodeEVarianti.ProcedAggiornImgBarcode(intIDart, Trim(txtBarcode.Text))
                        ' Single quotes in the barcode are doubled so they stay inside the SQL
                        ' literal. Only the rows whose Tipologia is 'Articolo' are changed, not
                        ' the variant rows.
                        Dim sql As String = "UPDATE BARCODE_VARIANTI SET [Barcode] = '" & Replace(Trim(txtBarcode.Text), "'", "''") & "' WHERE IDArticolo = '" & intIDart & "' AND Tipologia = 'Articolo'"
                        cl.UpdateQuery(sql)
                        '*************************************************
                        'apro la form per la stapa delle barcode
                        '*************************************************
                        visCreaBarcodeArticoli(Me, intIDart, Trim(txtDescrizione.Text), Barcode)
                        Exit Sub
                    End If
                Else
                    '*************************************************
                    'apro la form per la stapa delle barcode
                    '*************************************************
                    visCreaBarcodeArticoli(Me, intIDart, Trim(txtDescrizione.Text), Barcode)
                    Exit Sub
                End If
            Else
                ' Reached only when the box is empty, so the print form gets an empty barcode and
                ' has to work from the article's variant rows.
                Barcode = Trim(txtBarcode.Text)
                '*************************************************
                'apro la form per la stapa delle barcode
                '*************************************************
                visCreaBarcodeArticoli(Me, intIDart, Trim(txtDescrizione.Text), Barcode)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs the checks in a fixed order: demo limit, duplicate code, duplicate replaced code and
    ''' duplicate barcode. It then saves, reads back the new ID and adds the article to the open
    ''' document with quantity 1 in the selected warehouse. Any failed check returns before anything
    ''' is saved.
    ''' </summary>
    Public Sub RegistraEInserisciInDOc()
        '---------------------------------------------------------------------------------------
        'inserisce nei documenti
        '---------------------------------------------------------------------------------------
        Dim intIDMagazzino As Integer
        Dim IntIDartdoc As Integer
        Dim quantitàArt As Single
        '----------------------------------------------------------------
        ' ccontrollo di num massimo di insrimento articoli per versione Demo
        '----------------------------------------------------------------
        If Registra Then

            ' Once the demo insertion limit is reached, a message is shown and the vendor site is
            ' opened. Any error from launching the browser is swallowed, so the method still exits
            ' normally.
            If ObveVik.ModSQL_ProcEliminazArticolo.LimiteMaxInserimentoSuperatoArticoli() Then
                MessageBox.Show("Hai superato il limite massimo di inserimento per la versione DEMO" & vbCrLf &
                "Per acquistare la versione completa contattare EvralixSoftware " & vbCrLf &
                "email: info@softwarehouse.example" &
                "sito web: http://www.softwarehouse.example", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Try
                    System.Diagnostics.Process.Start("http://www.softwarehouse.example")
                Catch ex As Exception

                End Try
                Exit Sub
            End If
            ' Codes are checked together with the brand in cmbMarcaArticolo. The replaced-code box
            ' is checked against the same existing article codes.
            If SQL_VerEsistenzaCodArt(txtCodArticolo.Text, Nothing, cmbMarcaArticolo.Text) = True Then
                MessageBoxAutoClose.Show("Codice Articolo esistente!", "attenzione")
                txtCodArticolo.Focus()
                Exit Sub
            End If
            If SQL_VerEsistenzaCodArt(txtCodArtSostituito.Text, Nothing, cmbMarcaArticolo.Text) = True Then
                MessageBoxAutoClose.Show("Codice Articolo Sostituito esistente!", "attenzione")
                txtCodArtSostituito.Focus()
                Exit Sub
            End If
            '--------------------------------------------------------------
            '**498-06/04/2017-----------------------------------------------
            '**494-05/04/2017-----------------------------------------------
            'verifica esistenza codice a barre
            '--------------------------------------------------------------
            If SQL_verEsistenzaBarcode(txtBarcode.Text, Nothing) Then
                ' A barcode already present in the archive blocks the save, so each barcode stays
                ' with a single article.
                MessageBoxAutoClose.Show("Codice a Barre esistente!", "attenzione")
                txtBarcode.Focus()
                Exit Sub
            End If

            ' The save is expected to write the new ID into txtIDArticolo. An empty or "0" ID
            ' right after it means the save did not happen, and the document is left untouched.
            InserisciModificaArticolo()

            If Len2(txtIDArticolo.Text) = 0 Or txtIDArticolo.Text = "0" Then
                IntIDartdoc = 0
                MessageBoxAutoClose.Show("Articolo non registrato!" & vbCrLf & "registrare prima l'articolo!", "attenzione")
                Exit Sub
            Else
                IntIDartdoc = Convert.ToInt32(txtIDArticolo.Text)
            End If
            '****************************************************************************************
            'valorizzazione variabili in comune 
            '****************************************************************************************
            quantitàArt = 1
            ' The warehouse comes from the combo's SelectedValue, which must convert to Int32.
            intIDMagazzino = Convert.ToInt32(cmbMagazzino.SelectedValue)
            ' If the article-picker form is open, this form's owner is treated as that picker. The
            ' picker adds the line and then refilters its list so the new article appears there
            ' too.
            If VerificaFormAperto("selezionaArt") Then
                CType(Me.Owner, selezionaArt).AggiungiInDoc(intIDMagazzino, quantitàArt, IntIDartdoc)
                CType(Me.Owner, selezionaArt).FiltraRecord()

            Else
                AggiungiInDoc(intIDMagazzino, quantitàArt, IntIDartdoc)
            End If
            ' Yes clears the fields and starts another new article in the same insert mode; No
            ' closes the form.
            If MessageBox.Show("Registrazione articolo effettuata!" & vbCrLf & "Si desidera Registrare un Nuovo Articolo e inserirlo nel documento?" & vbCrLf & "SI: Registra e inserisci NO: Esci", My.Application.Info.Title,
                                                        MessageBoxButtons.YesNo,
                                                        MessageBoxIcon.Question) = vbYes Then
                PulisciCampi()
                NuovoArticolo()
            Else
                Me.Close()
            End If
        End If
    End Sub

End Class
