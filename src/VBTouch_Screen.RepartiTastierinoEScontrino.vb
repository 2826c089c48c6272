Imports System.IO
Partial Public Class VBTouch_Screen
    Inherits Form

    ''' <summary>
    ''' Counts how often CarattereDaContare occurs in stringa. Split cuts the text at every
    ''' occurrence, so the array holds one piece more than the number of matches, and UBound returns
    ''' that count. For example, "1,2,3" split on "," gives three pieces, UBound is 2, and the
    ''' function returns 2. A delimiter of several characters is counted once per non-overlapping
    ''' match.
    ''' </summary>
    Public Function ContaCarattereInStringa(stringa, CarattereDaContare) As Integer


        Dim s As String = stringa
        Dim numero As String() = Split(s, CarattereDaContare)

        Return UBound(numero)

    End Function

  ''' <summary>
  ''' Shared handler for the three department keys and the credit (Abbuono) key. The amount typed on
  ''' the keypad is read from txtDisplay. Department keys turn that amount into a sale line. The
  ''' credit key checks the amount against the receipt total before it opens the department
  ''' selection dialog.
  ''' </summary>
  Private Sub btnrRep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRep1.Click, btnRep2.Click, btnRep3.Click, btnAbbuono.Click
    Dim objBtn As Button, Importo As Decimal, Reparto As Integer, DescrCodBarre As String

    ' Nothing happens when the display is empty, so a stray press on a department key adds no
    ' line.
    If Len2(txtDisplay.Text) = 0 Then Exit Sub

    DescrCodBarre = Trim(txtDisplayDescr.Text)

    If Len2(txtDisplay.Text) = 0 Then
      Importo = 0
    Else
      Importo = CDec(txtDisplay.Text)
    End If


    ' A zero amount skips every branch, but the quantity is still reset and focus still returns to
    ' the barcode box below.
    If Importo <> &H0 Then

      objBtn = DirectCast(sender, Button)
      If objBtn IsNot Nothing Then
        Select Case objBtn.Tag 
          Case "1", "2", "3" ' Se uno dei tasti numeri puri dei reparti allora entra qui altrimenti va ad eseguire quello sotto!!!
            ' "(X)" means the multiplier key was pressed but no price digits were typed yet, so
            ' the department press is ignored until a price is keyed.
            If DescrCodBarre = "(X)" Then

            Else
              Reparto = CType(objBtn.Tag, Integer)

              ' A department number with no matching row in ARTICOLI_REPARTI is rejected before
              ' any row is added to the grid.
              If cl._sqlScalar_int("SELECT COUNT (*) FROM ARTICOLI_REPARTI WHERE NumReparto = '" & Reparto & "'", Nothing) = 0 Then
                MessageBoxAutoClose.Show("Reparto non associato.", "attenzione")
                Exit Sub
              End If

              InsArticoloreparto(Reparto)
            End If

          Case "Abbuono"
            ' A credit needs at least one line on the receipt and no pending multiplier text in
            ' the description box.
            If dgDettagli.RowCount <> 0 And Len2(DescrCodBarre) = 0 Then

              Dim ImportoTotale As Decimal

              If Len2(lblTotIvato.Text) = 0 Then
                ImportoTotale = 0
              Else
                ImportoTotale = CDec(lblTotIvato.Text)
              End If

              ' The credit may equal the receipt total but not exceed it. For example, with a
              ' total of 20 a credit of 25 is refused and a credit of 20 is allowed.
              If ImportoTotale < Importo Then
                MessageBoxAutoClose.Show("Non è possibie inserire un abbuono superiore all'importo totale.", "attenzione")
                Exit Sub
              Else

                If dgDettagli.RowCount = 0 Then Exit Sub
                Dim winAbbuono As New frmSelRepAbbuono
                With winAbbuono
                  .Owner = Me
                  .StartPosition = FormStartPosition.Manual
                  ' Places the dialog just under the detail grid. X is the form X plus the keypad
                  ' panel X plus the grid X plus 5. Y adds the panel Y, the name panel height, the
                  ' grid height and the totals panel height to the form Y.
                  .Location = New Point(Me.Location.X + PanelTastierino.Location.X + dgDettagli.Location.X + 5, Me.Location.Y + PanelTastierino.Location.Y + panelNominativo.Height + dgDettagli.Height + PanTotali.Height)
                  .ShowDialog()
                End With
              End If

            End If
        End Select


      End If
    End If

    ' Clears the stored multiplier quantity so the next sale starts again at the default quantity.
    txtQtaRep.Text = ""

    ' Focus goes back to the barcode box so scanner input keeps working after a touch-key press.
    txtBarcode.Focus()
  End Sub
  ''' <summary>
  ''' Appends one department sale line to dgDettagli, using the amount on the display and an
  ''' optional pending multiplier quantity. When strDescrAbbuono is passed, the same line becomes a
  ''' credit: its text is replaced and its three prices are made negative.
  ''' </summary>
  Sub InsArticoloreparto(ByVal intNUmRep As Integer, Optional ByVal strDescrAbbuono As String = Nothing)

    Dim Reparto As Integer, Imp As Decimal, CodiceCimb As String, Aliquota As Decimal, Quantità As Decimal, DescrRep As String, Unita As String
    Dim CodIva As Integer, IDContoVend As Integer, SugDescrTipCo As String, DescrDoc As String
    Dim DataDoc As String, NumDoc As String, Sconto1 As Decimal, sconto2 As Decimal, Sconto3 As Decimal, IDCatMerc As Integer, TipoArticolo As Integer
    Dim prezzoacquisto As Decimal, prezzoAcquIvato As Decimal, IDListino As Integer
    Dim intPrzScontatoIvaEsclusa As Decimal, intPrzScontatoIvato As Decimal, intRiga As Integer, intIDVendStandDaPulsanti As Integer, ListinoDaPulsanti As String
    ' CodIva and IDContoVend start at the department number, but the queries below overwrite both
    ' before they are used.
    Reparto = intNUmRep
    CodIva = intNUmRep
    IDContoVend = intNUmRep
    SugDescrTipCo = ""
    CodiceCimb = ""
    Unita = ""
    TipoArticolo = 5
    Aliquota = cl._sqlScalar_dec("SELECT Aliquota FROM ARTICOLI_REPARTI WHERE NumReparto = '" & intNUmRep & "'")
    CodIva = cl._sqlScalar_int("SELECT IDCodiceIva FROM ARTICOLI_REPARTI WHERE NumReparto = '" & intNUmRep & "'", Nothing)

    IDContoVend = cl._sqlScalar_int("SELECT IDContoVend FROM TAB_PARAMETRI", Nothing)
    SugDescrTipCo = cl.sqlScalar_str("SELECT Descrizione FROM Tab_TipoConto WHERE IDTipoConto = '" & IDContoVend & "'")

    If strDescrAbbuono Is Nothing Then
      ' The line text is built from the department and the rate. For department 2 at rate 10 it
      ' reads "VENDITA REPARTO 2 IVA 10 %". CInt rounds halves to even, so a rate of 4.5 shows as
      ' 4.
      DescrDoc = "VENDITA REPARTO " & intNUmRep & " IVA " & CInt(Aliquota) & " %"
    Else
      DescrDoc = strDescrAbbuono
    End If

    NumDoc = Trim(txtNumDoc.Text)

    'Aggiunta riga in datagrid


    intRiga = dgDettagli.RowCount
    ' RowCount read before Rows.Add is used as the new row's index, so every write below goes to
    ' the appended row.
    dgDettagli.Rows.Add()

    ' The document type and the stock fields are fixed values for department sales, because no
    ' item record is involved.
    dgDettagli.Item(nCol_IDDocumento, intRiga).Value = 8
    dgDettagli.Item(nCol_NumDoc, intRiga).Value = NumDoc
    dgDettagli.Item(nCol_CodArticolo, intRiga).Value = CodiceCimb
    dgDettagli.Item(nCol_Descrizione, intRiga).Value = DescrDoc
    dgDettagli.Item(nCol_UnitàM, intRiga).Value = Unita
    dgDettagli.Item(nCol_IDCodIva, intRiga).Value = CodIva
    dgDettagli.Item(ncol_ModListino, intRiga).Value = ""
    dgDettagli.Item(nCol_Magazzino, intRiga).Value = ""
    dgDettagli.Item("colIDMagazzino", intRiga).Value = 0

    ' TipoArticolo is set to 5 above, so this method always fills the VAT and account-type cells
    ' with their "(Apri...)" prompts.
    If TipoArticolo <> 99 Then 'solo se non è una descrizione aggiunge alcune informazioni che verranno modificate
      If CodIva = 0 Then
        dgDettagli(nCol_AliquotaIVA, intRiga).Value = "Selezionare Aliquota"
      Else
        dgDettagli(nCol_AliquotaIVA, intRiga).Value = Mod_TabCodiciIva.SQL_RicavaDescrIva(CodIva).ToString & "  (Apri...)"
      End If

      If IDContoVend = 0 Then
        dgDettagli(ncol_TipoConto, intRiga).Value = "Tipo di Conto  (Apri...)"
      Else
        dgDettagli(ncol_TipoConto, intRiga).Value = Trim(SugDescrTipCo) & "  (Apri...)"
      End If
    Else
      dgDettagli(nCol_AliquotaIVA, intRiga).Value = ""
      dgDettagli(ncol_TipoConto, intRiga).Value = ""
    End If
    Dim PrezzoDisplay As Decimal
    If Len2(txtDisplay.Text) = 0 Then
      PrezzoDisplay = 0
    Else
      PrezzoDisplay = CDec(txtDisplay.Text)
    End If

    ' The multiplier flag "X" is set by the keypad handler. Without it the quantity is 1. With it
    ' the quantity comes from txtQtaRep, so typing 3, X, 5 and then a department key sells 3 at 5.
    If txtXDisplay.Text <> "X" Then

      Quantità = 1

    Else

      If Len2(txtQtaRep.Text) = 0 Then
        Quantità = 0
      Else
        Quantità = CDec(txtQtaRep.Text)
      End If

    End If


    ' The multiplier state is cleared right after it is read, so it applies to this one line only.
    txtXDisplay.Text = Nothing
    txtQtaRep.Text = Nothing

    Dim prezzo4Dec As Decimal
    Dim prezzoScontato As Decimal
    Dim PrzIvatoArrotondato As Decimal

    ' When prices are entered VAT-inclusive, the keyed amount is the gross price and scorporoIVA
    ' derives the net from it. Otherwise the amount is the net price and CalcoloIVA derives the
    ' gross. Both calls receive the VAT code ID, not the rate.
    If opzInsPrzIvato.Checked = True Then
      prezzo4Dec = scorporoIVA(PrezzoDisplay, CodIva)
      prezzoScontato = prezzo4Dec  'se reso ivato restutuisece = prezzo4dec
      PrzIvatoArrotondato = PrezzoDisplay

    Else
      prezzo4Dec = PrezzoDisplay
      prezzoScontato = prezzo4Dec
      PrzIvatoArrotondato = CalcoloIVA(prezzo4Dec, CodIva)
    End If

    dgDettagli.Item(nCol_Quantità, intRiga).Value = Quantità  'qta


    If strDescrAbbuono Is Nothing Then  'non entro qui se è un Abbuono

    Else
      ' A credit line keeps its positive keyed amount but stores all three prices negated, so it
      ' reduces the receipt total.
      prezzo4Dec = prezzo4Dec * -1
      prezzoScontato = prezzoScontato * -1
      PrzIvatoArrotondato = PrzIvatoArrotondato * -1
    End If

    dgDettagli.Item(nCol_PrzUnit4dec, intRiga).Value = prezzo4Dec
    dgDettagli.Item(nCol_PrzIvaEscl, intRiga).Value = prezzoScontato
    dgDettagli.Item(ncol_PrzIvaIncl, intRiga).Value = PrzIvatoArrotondato

    ' The three discounts are never assigned here, so a department line always starts with the
    ' default value 0.
    dgDettagli.Item(nCol_Sconto1, intRiga).Value = Sconto1
    dgDettagli.Item(nCol_Sconto2, intRiga).Value = sconto2
    dgDettagli.Item(nCol_Sconto3, intRiga).Value = Sconto3

    dgDettagli.Item(nCol_IDarticolo, intRiga).Value = 0
    dgDettagli.Item(nCol_IDCodIva, intRiga).Value = CodIva

    dgDettagli.Item(ncol_NumReparto, intRiga).Value = Reparto


    dgDettagli.Item(nCol_Anno, intRiga).Value = intAnnoDocumento
    dgDettagli.Item(nCol_IDCategorie, intRiga).Value = IDCatMerc


    dgDettagli.Item(nCol_Provv, intRiga).Value = 0

    dgDettagli.Item(nCol_percentRic, intRiga).Value = 0
    dgDettagli.Item(nCol_prezzoAcquisto, intRiga).Value = prezzoacquisto
    dgDettagli.Item(ncol_przAcquistoIvato, intRiga).Value = prezzoAcquIvato
    dgDettagli.Item(nCol_CalcRitAcconto, intRiga).Value = False
    dgDettagli.Item(nCol_IDTipoConto, intRiga).Value = IDContoVend
    dgDettagli.Item(ncol_SerialeLotto, intRiga).Value = Nothing
    dgDettagli.Item(ncol_DataScadLotto, intRiga).Value = Nothing
    dgDettagli.Item("IDTipologiaArt", intRiga).Value = 5


    ' The row is selected first, then recalculated from the cells written above, then shown on the
    ' customer display. CalcoliInDettagli must run after every cell has been filled.
    SelezionaRigaInserita(intRiga)
    CalcoliInDettagli(intRiga)
    ScriviDescrizioneDisplay(intRiga)


    dgDettagli.Refresh()
    selezionaDisplay()

  End Sub
  ''' <summary>
  ''' Keypad handler for digits, comma, clear (CL) and the multiplier key (X). Each key edits
  ''' txtDisplay as a text buffer, and X also moves the typed number into the quantity buffer.
  ''' </summary>
  Private Sub ClickBtn_Tastierino(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalc_Zero.Click, btnCalc_Uno.Click, btnCalc_Due.Click, btnCalc_Tre.Click, btnCalc_Quattro.Click, btnCalc_Cinque.Click, btnCalc_Sei.Click, btnCalc_Sette.Click, btnCalc_Otto.Click, btnCalc_Nove.Click, btnCalc_Cancella.Click, btnCalc_X.Click, btnCalc_Virgola.Click
    Dim objBtn As Button, TAGbottone As String, display As String
    display = Trim(txtDisplay.Text)
    objBtn = DirectCast(sender, Button)
    If objBtn IsNot Nothing Then
      TAGbottone = objBtn.Tag
      Select Case TAGbottone
        Case "X" 'Moltiplicatore

          ' X is accepted only with a non-zero number on the display and no pending description.
          ' The number becomes the quantity in txtQtaRep, and "(X)" marks that a price is expected
          ' next.
          Dim Quantita As decimal
          If Len2(txtDisplay.Text) = 0 Then
            Quantita = 0
          Else
            Quantita = CDec(txtDisplay.Text)
          End If

          If Quantita <> 0 And Len2(txtDisplayDescr.Text) = 0 Then
            txtDisplayDescr.Text = "(X)"
            txtXDisplay.Text = "X"
            txtQtaRep.Text = txtDisplay.Text
          End If

        ' CL resets the display to "0" and drops any pending multiplier.
        Case "CL"
          txtDisplayDescr.Text = ""
          txtDisplay.Text = "0"
          txtQtaRep.Text = ""
          txtXDisplay.Text = ""

        Case ","
          ' When the display still holds its start value (checked by
          ' VerificaCarattereInizialeEuroInserito), a comma starts a fresh "0,".
          If VerificaCarattereInizialeEuroInserito() = True Then ' Se presente il segno Euro allora inserisce zero prima della virgola 
            txtDisplay.Text = "0,"
          End If
          'Se non ci sono già presenti caratteri o lettere nella casella e non è già presente una virgola allora ne aggiunge la prima occorrenza
          If VerificaCaratteriErratiInCellaNumerica(txtDisplay.Text & ",") = True Then
            ' The comma is not added when VerificaCaratteriErratiInCellaNumerica rejects the text
            ' with the comma appended.
            Exit Select
          End If
          txtDisplay.Text = display & ","

        Case Else

          'Ciclo di controllo usato nelle vendite parlanti
          If txtDisplayDescr.Text = "(X)" Then
            txtQtaRep.Text = txtDisplay.Text
            txtDisplay.Text = TAGbottone
            txtDisplayDescr.Text = txtQtaRep.Text & " " & "(X)"

          Else

            txtDisplayDescr.Text = ""

            ' The digit replaces the display when it is still at its start value or when appending
            ' it would give text that VerificaCaratteriErratiInCellaNumerica rejects. Otherwise
            ' the digit is appended.
            If VerificaCarattereInizialeEuroInserito() = True Or VerificaCaratteriErratiInCellaNumerica(txtDisplay.Text & TAGbottone) = True Then
              txtDisplay.Text = TAGbottone
            Else
              txtDisplay.Text = display & TAGbottone
            End If
          End If


      End Select
    End If
    txtBarcode.Focus()

  End Sub

  ''' <summary>
  ''' Returns True only for a two-character text that begins with "0". For example, "05" gives True,
  ''' while "0" and "005" give False.
  ''' </summary>
  Public Function verifica2(ByVal valoreCella As String) As Boolean
    Dim volteCodice As Integer, stato As Boolean

    If valoreCella.Length = 2 And valoreCella.ToString.StartsWith("0") Then
      volteCodice += 1
    End If

    If volteCodice > 0 Then
      stato = True
    Else
      stato = False
    End If

    verifica2 = stato
  End Function
  ''' <summary>
  ''' Adds 1 to the quantity of the row that holds the current cell, then recalculates that row's
  ''' totals.
  ''' </summary>
  Private Sub btnCalc_Aggiungi1Qta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalc_Aggiungi1Qta.Click
    If dgDettagli.RowCount = 0 Then Exit Sub
    Dim rigaSel As Integer, Quantità As Single, PrzUnit4dec As Decimal

    rigaSel = dgDettagli.CurrentCell.RowIndex
    Quantità = dgDettagli.Item(nCol_Quantità, rigaSel).Value + 1
    dgDettagli.Item(nCol_Quantità, rigaSel).Value = Quantità

    PrzUnit4dec = dgDettagli.Item(nCol_PrzUnit4dec, rigaSel).Value

    CalcoliInDettagli(rigaSel)
    txtBarcode.Focus()

  End Sub

  Private Sub btnCalc_Sottrai1Qta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalc_Sottrai1Qta.Click
    If dgDettagli.RowCount = 0 Then Exit Sub
    Dim rigaSel As Integer, Quantità As Single, Prezzo4Dec As Decimal

    rigaSel = dgDettagli.CurrentCell.RowIndex
    ' The quantity never goes below 0. A row at 1 drops to 0 and a row at 0 stays at 0. The row
    ' remains on the receipt in both cases.
    Quantità = dgDettagli.Item(nCol_Quantità, rigaSel).Value - 1

    If Quantità <= 0 Then
      Quantità = 0
    End If
    dgDettagli.Item(nCol_Quantità, rigaSel).Value = Quantità

    Prezzo4Dec = dgDettagli.Item(nCol_PrzUnit4dec, rigaSel).Value

    CalcoliInDettagli(rigaSel)
    txtBarcode.Focus()

  End Sub

  ''' <summary>
  ''' Sets the quantity of the current row to the number on the display. Any failure in parsing or
  ''' in the recalculation is caught, the user sees a message, and the display is cleared.
  ''' </summary>
  Private Sub btnCalc_Qta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalc_Qta.Click

    Try
      txtBarcode.Focus()
      If dgDettagli.RowCount = 0 Then Exit Sub

      If Len2(txtDisplay.Text) = 0 Then Exit Sub
      If VerificaCarattereInizialeEuroInserito() = True Then
        MessageBoxAutoClose.Show("Digitare prima il numero e poi cliccare sul tasto Q.tà ", "attenzione")
        txtBarcode.Focus()
        Exit Sub
      End If

      ' ModificaQta is raised before the recalculation runs.
      ModificaQta = True

      Dim RigaSel As Integer, Quantità As Single, Prezzo4Dec As Decimal

      RigaSel = dgDettagli.CurrentCell.RowIndex
      ' Convert.ToSingle parses with the current culture, which is the decimal separator the comma
      ' key types.
      Quantità = Convert.ToSingle(txtDisplay.Text)
      dgDettagli.Item(nCol_Quantità, RigaSel).Value = Quantità

      Prezzo4Dec = dgDettagli.Item(nCol_PrzUnit4dec, RigaSel).Value

      CalcoliInDettagli(RigaSel)
      ScriviDescrizioneDisplay(RigaSel)
      txtBarcode.Focus()

    Catch ex As Exception
      MessageBoxAutoClose.Show("Caratteri digitati non validi!", "attenzione")
      txtDisplay.Text = Nothing
      txtDisplay.Focus()
      Exit Sub
    End Try
  End Sub


  ''' <summary>
  ''' Replaces the price of the current row with the number on the display. Which of the three price
  ''' columns is taken as given depends on whether prices are entered VAT-inclusive.
  ''' </summary>
  Private Sub btnCalc_Prezzo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalc_Prezzo.Click
    Try

      txtBarcode.Focus()
      If dgDettagli.RowCount = 0 Then Exit Sub

      If Len2(txtDisplay.Text) = 0 Then Exit Sub
      If VerificaCarattereInizialeEuroInserito() = True Then
        MessageBoxAutoClose.Show("Digitare prima il numero e poi cliccare sul tasto Prezzo ", "attenzione")
        Exit Sub
      End If
      ModificaPrezzo = True
      Dim RigaSel As Integer, Prezzo4Dec As Decimal, aliquotaIva As Integer, PrezzoIvato As Decimal

      RigaSel = dgDettagli.CurrentCell.RowIndex
      ' The variable named aliquotaIva holds the row's VAT code ID, and an empty cell counts as 0.
      ' That ID is what scorporoIVA and CalcoloIVA receive.
      If Len2(dgDettagli.Item(nCol_IDCodIva, RigaSel).Value) = 0 Then
        aliquotaIva = 0
      Else
        aliquotaIva = Convert.ToInt32(dgDettagli.Item(nCol_IDCodIva, RigaSel).Value)
      End If

      PrezzoIvato = Convert.ToSingle(txtDisplay.Text)

      ' All three price cells are written so that CalcoliInDettagli works from values that match
      ' each other. The net and the net-after-discount columns both receive the same base price.
      If opzInsPrzIvato.Checked = True Then  'Se inserisco al pubblico allora scorpora l'iva e inserisce il prezzo.....
        dgDettagli.Item(ncol_PrzIvaIncl, RigaSel).Value = PrezzoIvato
        Prezzo4Dec = Modulo_IvaPredefinita.scorporoIVA(PrezzoIvato, aliquotaIva)
        dgDettagli.Item(nCol_PrzUnit4dec, RigaSel).Value = Prezzo4Dec
        dgDettagli.Item(nCol_PrzIvaEscl, RigaSel).Value = Prezzo4Dec

      Else 'altrimenti inserisce l'importo ricevuto nel DB e calcola la somma col prezzo ivato che si aggiungerà alla colonna " Ivato al pubblico"

        Prezzo4Dec = PrezzoIvato
        dgDettagli.Item(nCol_PrzUnit4dec, RigaSel).Value = Prezzo4Dec
        dgDettagli.Item(nCol_PrzIvaEscl, RigaSel).Value = Prezzo4Dec
        dgDettagli.Item(ncol_PrzIvaIncl, RigaSel).Value = CalcoloIVA(Prezzo4Dec, aliquotaIva)

      End If

      CalcoliInDettagli(RigaSel)
      ScriviDescrizioneDisplay(RigaSel)
      txtBarcode.Focus()

    Catch ex As Exception
      MessageBoxAutoClose.Show("Caratteri digitati non validi!", "attenzione")
      txtDisplay.Text = Nothing
      txtDisplay.Focus()
      Exit Sub
    End Try

  End Sub

  ''' <summary>
  ''' Writes the displayed percentage into the first discount column of the current row only. The
  ''' other two discount columns keep their values.
  ''' </summary>
  Private Sub btnCalc_PercSconto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalc_PercSconto.Click
    txtBarcode.Focus()
    Try

      If dgDettagli.RowCount = 0 Then Exit Sub

      If Len2(txtDisplay.Text) = 0 Then Exit Sub
      If VerificaCarattereInizialeEuroInserito() = True Then
        MessageBoxAutoClose.Show("Digitare prima il numero e poi cliccare sul tasto % Sc. Articolo ", "attenzione")
        Exit Sub
      End If

      Dim RigaSel As Integer, Sconto As Single, Prezzo4Dec As Decimal

      RigaSel = dgDettagli.CurrentCell.RowIndex
      Sconto = Convert.ToSingle(txtDisplay.Text)
      dgDettagli.Item(nCol_Sconto1, RigaSel).Value = Sconto

      Prezzo4Dec = dgDettagli.Item(nCol_PrzUnit4dec, RigaSel).Value

      CalcoliInDettagli(RigaSel)
      ScriviDescrizioneDisplay(RigaSel)
      txtBarcode.Focus()

    Catch ex As Exception
      MessageBoxAutoClose.Show("Caratteri digitati non validi!", "attenzione")
      txtDisplay.Text = Nothing
      txtDisplay.Focus()
      Exit Sub
    End Try

  End Sub

  ''' <summary>
  ''' Applies a discount percentage to the whole receipt. The value is kept in lblScontoTot and
  ''' CalcoloTotali is called right after, then the current row is selected and shown again.
  ''' </summary>
  Private Sub btnCalc_ScontoTot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalc_ScontoTot.Click
    Try
      txtBarcode.Focus()
      If dgDettagli.RowCount = 0 Then Exit Sub

      If Len2(txtDisplay.Text) = 0 Then Exit Sub
      If VerificaCarattereInizialeEuroInserito() = True Then
        MessageBoxAutoClose.Show("Digitare prima il numero e poi cliccare sul tasto % Sc. Tot. ", "attenzione")
        Exit Sub
      End If

      Dim scontototale As Decimal

      scontototale = Convert.ToDecimal(txtDisplay.Text)
      lblScontoTot.Text = scontototale
      CalcoloTotali()

      txtDisplay.Text = Nothing

      Dim cell As DataGridViewCell, RigaSel As Integer, RigaSelezionata As Integer, colCorrente As Integer
      ' With no current cell this throws, and the error ends in the generic invalid-input message.
      cell = dgDettagli.CurrentCell
      colCorrente = cell.ColumnIndex
      RigaSelezionata = cell.RowIndex

      SelezionaRigaInserita(RigaSelezionata)
      ScriviDescrizioneDisplay(RigaSelezionata)

      dgDettagli.Refresh()

      selezionaDisplay()
      txtBarcode.Focus()

    Catch ex As Exception
      MessageBoxAutoClose.Show("Caratteri digitati non validi!", "attenzione")
      txtDisplay.Text = Nothing
      txtDisplay.Focus()
      Exit Sub
    End Try

  End Sub
  ''' <summary>
  ''' Prints the fiscal receipt and saves the sale. When Registra is True the sale is new: it is
  ''' saved whether the printout succeeded or failed. Otherwise the sale already exists: it is
  ''' printed only if no receipt was printed before, and the document is then updated. Both paths
  ''' end with NuovoDocumento, except on an early exit.
  ''' </summary>
  Public Sub Stampa_e_RegistraScontrino(ByVal _TipoScontrinoFiscale As String, ByVal _CF_PIVA As String, ByVal strNominativo As String, ByVal _IDMOdPagamento As Integer)
    Try
      ' The tax code or VAT number is stored on the form before any other check, so it is set even
      ' when the method exits for an empty grid.
      _CF_PivaScontrinoParlante = _CF_PIVA

      If dgDettagli.RowCount = 0 Then
        MessageBoxAutoClose.Show("Non sono presenti articoli!", "attenzione")
        Exit Sub
      End If
      Dim idFat As Integer

      'Registro il Documento e lo stampo, Stampo e aggiorno il Documento
      If Registra = True Then

        'verifica limite inserimenti raggiunto applicazione VERSIONE DEMO
        If LimiteMaxInserimentoSuperato(intTipoDocumento) = True Then
          MessageBox.Show("Hai superato il limite massimo di inserimento per la versione DEMO" & vbNewLine &
                          "Per acquistare la versione completa contattare ExampleSoft " & vbNewLine &
                          "email: info@examplesoft.example" &
                          "sito web: http://www.examplesoft.example", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
          Try
            Process.Start("http://www.examplesoft.example")
          Catch ex As Exception
          End Try
          Exit Sub
        End If

        'Stampa dello scontrino ed eventuale fattura con l'ECR
        If Not (EseguiComandiECR(_TipoScontrinoFiscale, strNominativo, _IDMOdPagamento)) Then
          Exit Sub
        End If


        'Verifica esistenza file di errore post stampa ECR
        Dim _StatoERC As Boolean
        ' The register reports failure by leaving an error file in the exchange folder. Its
        ' presence after printing decides which branch runs.
        If VerEsistenzaFileErroreECR() = True Then
          _StatoERC = False
        Else
          _StatoERC = True
        End If

        ' opzScontrinoOK records whether the register printed. The reprint path checks it later to
        ' block a second receipt for the same sale.
        opzScontrinoOK.Checked = _StatoERC

        'Se OK allora scrive le cose su DATABASE
        If _StatoERC = True Then

          ' The new document is saved whether or not the receipt printed, so a failed sale can be
          ' reopened from the suspended sales and printed again.
          RegistraNuovoDoc(intTipoDocumento, _IDMOdPagamento)

          If Len2(txtIDFattura.Text) = 0 Then
            idFat = 0
          Else
            idFat = Convert.ToInt32(txtIDFattura.Text)
          End If
        Else
          'Se lo scontrino non è stato stampato correttamente allora la vendita è STATA COMUNQUE REGISTRATA
          'ANCHE SE NON NUMERATA COME FATTURA E NON CONSEGNATA AL CLIENTE FINALE....!!!!!!!!
          'Possiamo riprendere anche dopo la vendita tranquillamente e rieseguire la stampa dello scontrino
          RegistraNuovoDoc(intTipoDocumento, _IDMOdPagamento)


          ' The error text is read from the register's file for the message before eliminafiledata
          ' runs.
          MessageBox.Show("Scontrino non stampato: la vendita è stata registrata!" & vbNewLine &
                          "Per stampare lo scontrino risolvere i problemi dell'ECR e richiamare le vendite sospese" & vbNewLine &
                          "Errore Reg. Cassa: " & vbNewLine & LetturaFileErr() & vbNewLine & "Se il problema persiste contattare il supporto tecnico. ", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)

          eliminafiledata()

          _StatoERC = False
          NuovoDocumento()
          Exit Sub
        End If

        'Se solo Stampa, Stampo e modifico il doc
      Else

        ' A sale already marked as printed cannot be printed again. The user must start a new sale
        ' instead.
        If opzScontrinoOK.Checked = True Then
          MessageBoxAutoClose.Show("Scontrino già stampato per questa vendita!" & vbNewLine & "Fare clic su nuova vendita per stampare un nuovo scontrino", "attenzione")
          Exit Sub
        End If

        'Stampa dello scontrino con l'ECR
        If Not (EseguiComandiECR(_TipoScontrinoFiscale, strNominativo, _IDMOdPagamento)) Then
          Exit Sub
        End If

        'Verifica esistenza file di errore post stampa ECR
        If VerEsistenzaFileErroreECR() = True Then
          opzScontrinoOK.Checked = False
          Dim msg As String = ""
          ' The message, with the error file text, is composed before eliminafiledata is called.
          msg = "Scontrino non stampato: la vendita è stata registrata!" & vbNewLine &
            "Per stampare lo scontrino risolvere i problemi dell'ECR e richiamare le vendite sospese" & vbNewLine &
            "Errore Reg. Cassa: " & vbNewLine & LetturaFileErr() & vbNewLine & "Se il problema persiste contattare il supporto tecnico. "
          eliminafiledata()
          MessageBox.Show(msg, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
          'Se OK allora scrive le cose su DATABASE
          opzScontrinoOK.Checked = True
        End If
        ' ModificaDoc runs in both outcomes, so the printed flag set above is saved with the
        ' existing document.
        ModificaDoc()
      End If
      NuovoDocumento()

    Catch ex As Exception
      ' Any exception skips NuovoDocumento, so the current sale stays on screen.
      MessageBox.Show("Errore durante la stampa e la registrazione dello scontrino ECR." & vbNewLine &
                      "La vendita è rimasta aperta e può essere verificata o ripetuta." & vbNewLine &
                      "Dettaglio errore: " & ex.Message, "Errore stampa scontrino", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
  End Sub
  ''' <summary>
  ''' Returns every line of the register's error file joined with line breaks, with a trailing break
  ''' after the last line. It returns Nothing when VerEsistenzaFileErroreECR finds no file.
  ''' </summary>
  Function LetturaFileErr() As String

    Dim msg As String, NomeFileErr As String, CartellaFileErr As String, PercorsoFileerr As String, PortaECR As String

    If VerEsistenzaFileErroreECR() = True Then

      PortaECR = Trim(_PortaCOM_ECR())
      ' The file name ends with the configured COM port. For example, port "1" gives "\SR_ERR.001"
      ' under the exchange folder.
      NomeFileErr = "\SR_ERR.00" & PortaECR
      CartellaFileErr = _PathFileScambioECR()
      PercorsoFileerr = CartellaFileErr & NomeFileErr

      Dim F = New System.IO.StreamReader(CartellaFileErr & NomeFileErr)
      Dim Riga As String = ""
      Dim ListaStringhe As New ArrayList
      Do

        Riga = F.ReadLine

        If Riga IsNot Nothing Then
          ListaStringhe.Add(Riga)
        End If

      Loop Until Riga Is Nothing
      F.Close()
      For Each Riga In ListaStringhe
        msg &= Riga & vbNewLine
      Next

    Else

      msg = Nothing

    End If
    Return msg


  End Function
  ''' <summary>
  ''' Returns True when the error file named after the COM port exists in the exchange folder. When
  ''' no folder is configured, the user is prompted and SelPathFileERC is opened first.
  ''' </summary>
  Function VerEsistenzaFileErroreECR() As Boolean

    Dim stato As Boolean, NomeFileErr As String, CartellaFileErr As String, PercorsoFileerr As String, PortaECR As String

    PortaECR = Trim(_PortaCOM_ECR())
    NomeFileErr = "\SR_ERR.00" & PortaECR

    ' Or evaluates both sides, so _PathFileScambioECR is called twice here.
    If _PathFileScambioECR() Is Nothing Or Len2(_PathFileScambioECR()) = 0 Then
      MessageBoxAutoClose.Show("impostare percorso salvataggio file scontrino", "attenzione")
      SelPathFileERC.ShowDialog()
      CartellaFileErr = _PathFileScambioECR()
    Else
      CartellaFileErr = _PathFileScambioECR()
    End If

    PercorsoFileerr = CartellaFileErr & NomeFileErr

    If File.Exists(CartellaFileErr & NomeFileErr) Then
      stato = True
    Else
      stato = False
    End If

    Return stato

  End Function
  ''' <summary>
  ''' Same lookup as VerEsistenzaFileErroreECR, but for the FINESCO file: it returns True when that
  ''' file exists in the exchange folder.
  ''' </summary>
  Function VerificaStampaScontrino() As Boolean

    Dim stato As Boolean, NomeFileErr As String, CartellaFileErr As String, PercorsoFileerr As String, PortaECR As String

    PortaECR = Trim(_PortaCOM_ECR())
    NomeFileErr = "\FINESCO.00" & PortaECR

    If _PathFileScambioECR() Is Nothing Or Len2(_PathFileScambioECR()) = 0 Then
      MessageBoxAutoClose.Show("impostare percorso salvataggio file scontrino", "attenzione")
      SelPathFileERC.ShowDialog()
      CartellaFileErr = _PathFileScambioECR()
    Else
      CartellaFileErr = _PathFileScambioECR()
    End If

    PercorsoFileerr = CartellaFileErr & NomeFileErr

    If File.Exists(CartellaFileErr & NomeFileErr) Then
      stato = True
    Else
      stato = False
    End If

    Return stato

  End Function

  ''' <summary>
  ''' Voiding is allowed only when Registra is False, that is on a sale already registered. After
  ''' the user confirms, the "AnnullaScontrino" command goes to the register. A new document is
  ''' started only when the register command succeeds.
  ''' </summary>
  Private Sub btnAnnullaScontrino_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnullaScontrino.Click
    If Registra = False Then
      Dim NumDoc As String, IDDoc As Integer, CodContoCliFor As Integer
      Dim result = MessageBox.Show("Annullare lo scontrino corrente? ", "Conferma operazione", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

      If result = DialogResult.Yes Then


        If EseguiComandiECR("AnnullaScontrino", Nothing, 0) = False Then
          Exit Sub
        Else
          NuovoDocumento()
        End If

      End If
    Else
      MessageBox.Show("Scontrino non emesso, operazione non consentita! ", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
      txtBarcode.Focus()
      Exit Sub
    End If
    txtBarcode.Focus()

  End Sub

  ''' <summary>
  ''' Returns True only for "Scontrino", "ScontrinoParlante" and "Fattura", after trimming spaces.
  ''' Any other text, or an exception, returns False.
  ''' </summary>
  Private Function TipoStampaRichiedePagamentoECR(ByVal tipoStampa As String) As Boolean
    Try
      Select Case SafeText(tipoStampa).Trim
        Case "Scontrino", "ScontrinoParlante", "Fattura"
          Return True
        Case Else
          Return False
      End Select

    Catch ex As Exception
      MessageBox.Show("Errore durante la verifica del tipo di stampa ECR." & vbNewLine &
                      "Dettaglio errore: " & ex.Message, "Errore pagamento ECR", MessageBoxButtons.OK, MessageBoxIcon.Error)
      Return False
    End Try
  End Function

End Class
