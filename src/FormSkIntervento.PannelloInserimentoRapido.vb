Partial Public Class FormSkIntervento
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public flag that AggiungiDaPannelloInsRapido sets to False while it blanks the panel's code,
    ''' description and price fields, and back to True once they are reset.
    ''' </summary>
    Public bitAvviaFiltro As Boolean
    ''' <summary>
    ''' Set to 1 by AggiungiArticoloAssociato just before the article goes through
    ''' VerificaTipologiaArt, and back to 0 only if that call throws.
    ''' </summary>
    Private IntArticoloAssociato As Integer
    Private intIDArtAssociato As Integer
    Private intIDArticolo As Integer
    ''' <summary>
    ''' Document type passed to the article picker, to quick article registration, to the serial/lot
    ''' grid check and to the document-options VAT lookup.
    ''' </summary>
    Private intTipoDocumento As Integer
    Public Registra As Boolean
    ''' <summary>
    ''' Unrounded net price (four decimals) copied from txtPrz4Dec by ValorizzaVariabiliPrzManuali
    ''' just before a panel line is added; 0 when the box is empty.
    ''' </summary>
    Private valPrz4decManuale_textBox As Decimal
    ''' <summary>
    ''' VAT-inclusive price copied from txtPrezzoIvato by ValorizzaVariabiliPrzManuali at the same
    ''' moment as the net value above.
    ''' </summary>
    Private valPrzManualeIvato As Decimal

    Public Sub PopolaCmbAspetto()
        Dim ds1 As DataSet
        ' DataSource is set before DisplayMember and ValueMember, so the combo shows AspettoBeni
        ' and returns IDAspettoBeni as SelectedValue.
        ds1 = MosSQL_tabelle.SQL_DSTabAspettoBeni(Nothing)
        cmbAspetto.DataSource = ds1.Tables("TabAspettoBeni")
        cmbAspetto.DisplayMember = "AspettoBeni"
        cmbAspetto.ValueMember = "IDAspettoBeni"
    End Sub


#Region "txt Text Changed"


    Private Sub txtBarcode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBarcode.KeyDown
        If e.KeyData = Keys.Enter Then

            ' Nothing is looked up until VerificaInserimentoNominativo passes; the barcode stays
            ' in the box.
            If VerificaInserimentoNominativo() = False Then Exit Sub
            If VerificaLunghezzaNulla.Len2(txtBarcode.Text) <> 0 Then

                Dim BarCode As String = Trim(txtBarcode.Text)
                Dim qta As Single
                ' An empty quantity box means one piece; a non-empty one must convert to Single or
                ' Convert.ToSingle throws.
                If VerificaLunghezzaNulla.Len2(txtQta.Text) = 0 Then
                    qta = 1
                Else
                    qta = Convert.ToSingle(txtQta.Text)
                End If
                Dim rs As DataSet
                Dim Num_Tot_righe As Integer
                Dim j As Integer
                Dim IDartDabarcode As Integer

                Dim Colore_per_inserimento_articolo As Integer
                Dim Taglia_per_inserimento_articolo As Integer
                Dim Colore_convertito_per_inserimento_articolo As String
                Dim Taglia_convertito_per_inserimento_articolo As String

                rs = DsQueryUnioneBarcode(BarCode, Nothing)
                ' Upper bound for the loop below; an empty result gives -1, so the loop body never
                ' runs and IDartDabarcode stays 0, which sends the code to the serial/lot branch.
                Num_Tot_righe = rs.Tables(0).Rows.Count - 1

                ' Every matching row is visited and each overwrites the values, so the last row
                ' decides the article, colour/size and pack quantity.
                For j = 0 To Num_Tot_righe
                    If rs.Tables(0).Rows(j).Item("IDArticolo") Is DBNull.Value Then
                        IDartDabarcode = 0
                    Else
                        IDartDabarcode = rs.Tables(0).Rows(j).Item("IDArticolo")
                    End If
                    If rs.Tables(0).Rows(j).Item("IDColore") Is DBNull.Value Then
                        Colore_per_inserimento_articolo = 0
                    Else
                        ' Colour and size are read only when IDColore is non-empty; otherwise the
                        ' colour stays 0 and the article is later inserted without variant data.
                        If VerificaLunghezzaNulla.Len2(rs.Tables(0).Rows(j).Item("IDColore")) = 0 Then
                            Colore_per_inserimento_articolo = 0
                        Else
                            Colore_per_inserimento_articolo = rs.Tables(0).Rows(j).Item("IDColore")
                            Taglia_per_inserimento_articolo = rs.Tables(0).Rows(j).Item("IDTaglia")
                            Colore_convertito_per_inserimento_articolo = rs.Tables(0).Rows(j).Item("Colore").ToString
                            Taglia_convertito_per_inserimento_articolo = rs.Tables(0).Rows(j).Item("Taglia").ToString
                        End If
                    End If
                    ' A non-zero NPezzi replaces the typed quantity rather than multiplying it:
                    ' qta 1 with NPezzi 6 gives 6, and typed 3 with NPezzi 6 also gives 6.
                    If rs.Tables(0).Rows(j).Item("NPezzi") IsNot DBNull.Value Then
                        If rs.Tables(0).Rows(j).Item("NPezzi") <> 0 Then
                            qta = rs.Tables(0).Rows(j).Item("NPezzi")
                        End If
                    End If
                Next

                If IDartDabarcode <> 0 Then
                    ' When quick barcode insertion is on, the line is added at once; otherwise the
                    ' article is loaded into the quick entry panel and the user confirms quantity
                    ' and price there.
                    If _InsRapidoBarcodeInDoc() Then
                        lblMsgBarcode.Visible = False

                        Dim MagAttivo As Integer
                        MagAttivo = cmbMagazzino.SelectedValue
                        ' A barcode carrying a colour goes straight to InserisciArticoloInRiga
                        ' with size and colour; a plain one goes through VerificaTipologiaArt,
                        ' which receives only article, warehouse and quantity.
                        If Colore_per_inserimento_articolo <> 0 Then
                            InserisciArticoloInRiga(qta, MagAttivo, IDartDabarcode, Nothing, Nothing, Taglia_per_inserimento_articolo, Colore_per_inserimento_articolo, Colore_convertito_per_inserimento_articolo, Taglia_convertito_per_inserimento_articolo, 0, "", Nothing)
                        Else
                            VerificaTipologiaArt(IDartDabarcode, MagAttivo, qta)
                        End If
                        ' The box is emptied and refocused so the next scan starts clean.
                        txtBarcode.Text = Nothing
                        BarCode = Nothing
                        txtBarcode.Focus()
                    Else
                        txtDescrArticolo.Text = cl.sqlScalar_str("SELECT Descrizione FROM ARTICOLI WHERE IDArticolo = '" & IDartDabarcode & "'").ToString
                        txtInserimentorapido(IDartDabarcode)
                        txtQta.Focus()
                        ' Remembered so that pressing Enter on quantity or price clears the
                        ' barcode box and returns focus to it.
                        txtFocusSu.Text = "txtBarcode"
                    End If

                Else

                    ' With quick serial movement off, an unknown barcode only shows lblMsgBarcode
                    ' and selects the whole text, so the next scan overwrites it.
                    If _CaricoScaricoRapidoArtSeriale() = False Then
                        lblMsgBarcode.Visible = True
                        txtBarcode.SelectionStart = 0
                        txtBarcode.SelectionLength = txtBarcode.Text.Length
                        Exit Sub
                    Else
                        ' Only barcodes longer than 20 characters are treated as holding a
                        ' serial/lot; shorter unknown codes get the same not-found handling as
                        ' above.
                        If Convert.ToInt32(BarCode.Length) > 20 Then
                            Dim Seriale As String = RIcavaSerialeDaBarcode(BarCode)
                            ' The serial is used only if ContaNumLottiSeriali finds at least one
                            ' lot/serial for it.
                            If ContaNumLottiSeriali(Seriale, 3, 0, Nothing) > 0 Then



                                ''''RESTITUISCE L'ID DEL FORNITORE E ID DI UN ARTICOLO 
                                Dim intIdFornit As Integer = 0
                                Dim strNomeFornit As String = Nothing
                                Dim intIDartScaric As Integer

                                Dim DS As DataSet = New DataSet
                                Dim sql = " SELECT MAX(IDArticolo) AS PrimoID, IdFornitoreRiferimento, NomeFornitoreRiferimento, IDArticolo" &
                                " FROM  MovimentazioneArticoli " &
                                " WHERE (SerialeLotto LIKE '" & Trim(Apici(Seriale)) & "')" &
                                " GROUP BY IdFornitoreRiferimento, NomeFornitoreRiferimento, IDArticolo "
                                ' Movements are grouped by supplier and article, so one serial can
                                ' return several rows; the loop keeps the last row's article and
                                ' supplier.
                                DS = cl._DataSet(sql, "MovimentazioneArticoli")

                                For i = 0 To DS.Tables(0).Rows.Count - 1
                                    intIDartScaric = DS.Tables(0).Rows(i).Item("IDArticolo")
                                    If DS.Tables(0).Rows(i).Item("IdFornitoreRiferimento") Is DBNull.Value Then
                                        ' Assigning Nothing to an Integer stores 0, so a missing
                                        ' supplier is passed on as 0 alongside a Nothing name.
                                        intIdFornit = Nothing
                                    Else
                                        intIdFornit = DS.Tables(0).Rows(i).Item("IdFornitoreRiferimento")
                                    End If
                                    If DS.Tables(0).Rows(i).Item("NomeFornitoreRiferimento") Is DBNull.Value Then
                                        strNomeFornit = Nothing
                                    Else
                                        strNomeFornit = Trim(DS.Tables(0).Rows(i).Item("NomeFornitoreRiferimento"))
                                    End If
                                Next

                                MessageBox.Show(" seriale: " & Seriale & vbNewLine &
                                                " intIDartDabarcode: " & intIDartScaric)

                                MessageBox.Show(" complet codice movim rapido art con seriale")

                                Dim intIDMagAtt As Integer = cmbMagazzino.SelectedValue
                                ' A serial scan always moves one piece; the quantity box and
                                ' NPezzi are not used in this branch.
                                Dim qtaMovARt As Single = 1
                                Dim UmCod As String = Nothing
                                Dim UmCodConv As String = Nothing


                                ' With an empty grid the line is inserted directly; otherwise it
                                ' goes through VerificaArticoloSerialeLottoInDatagrid with the
                                ' same article, supplier and serial data.
                                If dgDettagli.RowCount = 0 Then
                                    InserisciArticoloInRiga(qtaMovARt, intIDMagAtt, intIDartScaric, Seriale, UmCod,
                                                        Nothing, Nothing, Nothing, Nothing,
                                                        intIdFornit, strNomeFornit, UmCodConv)
                                Else


                                    VerificaArticoloSerialeLottoInDatagrid(intIDartScaric, qtaMovARt, intIDMagAtt, Seriale, UmCod, 3, intTipoDocumento, intIdFornit, strNomeFornit, UmCodConv)
                                End If
                            Else
                                lblMsgBarcode.Visible = True
                                txtBarcode.SelectionStart = 0
                                txtBarcode.SelectionLength = txtBarcode.Text.Length
                            End If
                        Else
                            lblMsgBarcode.Visible = True
                            txtBarcode.SelectionStart = 0
                            txtBarcode.SelectionLength = txtBarcode.Text.Length
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub txtQta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtQta.KeyPress

        ' Keeps digits (48–57) plus backspace (8), 24, comma (44), minus (45) and period (46); any
        ' other key becomes character 0, so the text box inserts nothing.
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii < 48 And KeyAscii <> 24 And KeyAscii <> 8 And KeyAscii <> 44 And KeyAscii <> 45 And KeyAscii <> 46 THEN
            KeyAscii = 0
        ElseIf KeyAscii > 57 THEN
            KeyAscii = 0
        End If
        ' A period is turned into a comma, so typing "1.5" gives "1,5" and the value parses with a
        ' comma decimal separator.
        If e.KeyChar.ToString = "." Then KeyAscii = 44

        ' Allows at most one comma and one minus sign in the box; the minus is not restricted to
        ' the first position.
        If KeyAscii = 44 And txtQta.Text.IndexOf(",") >= 0 THEN
            KeyAscii = 0
        End If
        If KeyAscii = 45 And txtQta.Text.IndexOf("-") >= 0 THEN
            KeyAscii = 0
        End If
        e.KeyChar = Chr(KeyAscii)

    End Sub


#End Region

#Region "Prezzo Ivato"
    Private Sub txtPrezzoIvato_GotFocus(sender As Object, e As EventArgs) Handles txtPrezzoIvato.GotFocus
        YellowColor(txtPrezzoIvato)
    End Sub

    Private Sub txtPrezzoIvato_LostFocus(sender As Object, e As EventArgs) Handles txtPrezzoIvato.LostFocus
        WhiteColor(txtPrezzoIvato)
        ' A period is read as the decimal comma, unless the text already has a comma or ends in a
        ' three-digit group, as the box shows 1500 ("1.500,00", or "1.500" with no decimals).
        If InStr(txtPrezzoIvato.Text, ",") = 0 And Len(txtPrezzoIvato.Text) - InStrRev(txtPrezzoIvato.Text, ".") <> 3 Then txtPrezzoIvato.Text = txtPrezzoIvato.Text.Replace(".", ",")
        Dim valPrezzoIvato As Decimal
        ' A lone "," or "-" left over from typing counts as zero, because neither converts to
        ' Decimal; so does any other text that does not convert, such as "-,".
        If VerificaLunghezzaNulla.Len2(txtPrezzoIvato.Text) <> 0 Then
            If txtPrezzoIvato.Text = "," Then
                valPrezzoIvato = 0
            Else
                If txtPrezzoIvato.Text = "-" Then
                    valPrezzoIvato = 0
                ElseIf Not Decimal.TryParse(txtPrezzoIvato.Text, System.Globalization.NumberStyles.Any, System.Globalization.CultureInfo.CurrentCulture, valPrezzoIvato) Then
                    valPrezzoIvato = 0
                End If
            End If
        Else
            valPrezzoIvato = 0
        End If
        Dim valPrezzo As Decimal
        Dim intIDArt As Integer

        If VerificaLunghezzaNulla.Len2(txtIDArticolo.Text) = 0 Then
            intIDArt = 0
        Else
            ' The VAT code comes from the article in txtIDArticolo; with no article loaded, ID 0
            ' is passed to SQL_RecuperaIDCodIvaArt.
            intIDArt = txtIDArticolo.Text
        End If

        Dim IDCODIVAART As Integer = SQL_RecuperaIDCodIvaArt(intIDArt)

        ' The gross is reformatted and the net is recomputed from it: txtPrezzo is rounded to
        ' SQL_intNumDecPrz places, while txtPrz4Dec keeps four. With 2 places, a net of 8,1967
        ' shows 8,20 in txtPrezzo but stays 8,1967 in txtPrz4Dec.
        txtPrezzoIvato.Text = FormatNumber(valPrezzoIvato, SQL_intNumDecPrz())
        valPrezzo = scorporoIVA(valPrezzoIvato, IDCODIVAART)
        txtPrezzo.Text = FormatNumber(valPrezzo, SQL_intNumDecPrz())
        txtPrz4Dec.Text = FormatNumber((scorporoIVA(valPrezzoIvato, IDCODIVAART)), 4)
    End Sub

    Private Sub txtPrezzoIvato_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPrezzoIvato.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii < 48 And KeyAscii <> 24 And KeyAscii <> 8 And KeyAscii <> 44 And KeyAscii <> 45 And KeyAscii <> 46 THEN
            KeyAscii = 0
        ElseIf KeyAscii > 57 THEN
            KeyAscii = 0
        End If
        ' Same key filter as the quantity box: digits, one comma (a period becomes a comma) and
        ' one minus.
        If e.KeyChar.ToString = "." Then KeyAscii = 44

        If KeyAscii = 44 And txtPrezzoIvato.Text.IndexOf(",") >= 0 THEN
            KeyAscii = 0
        End If
        If KeyAscii = 45 And txtPrezzoIvato.Text.IndexOf("-") >= 0 THEN
            KeyAscii = 0
        End If
        e.KeyChar = Chr(KeyAscii)
    End Sub
#End Region

#Region "Prezzo"

    Private Sub txtPrezzo_GotFocus(sender As Object, e As EventArgs) Handles txtPrezzo.GotFocus
        YellowColor(txtPrezzo)
    End Sub

    Private Sub txtPrezzo_LostFocus(sender As Object, e As EventArgs) Handles txtPrezzo.LostFocus
        WhiteColor(txtPrezzo)
        ' A period is read as the decimal comma, unless the text already has a comma or ends in a
        ' three-digit group, as the box shows 1500 ("1.500,00", or "1.500" with no decimals).
        If InStr(txtPrezzo.Text, ",") = 0 And Len(txtPrezzo.Text) - InStrRev(txtPrezzo.Text, ".") <> 3 Then txtPrezzo.Text = txtPrezzo.Text.Replace(".", ",")
        Dim valPrezzo As Decimal
        If VerificaLunghezzaNulla.Len2(txtPrezzo.Text) <> 0 Then
            If txtPrezzo.Text = "," Then
                valPrezzo = 0
            Else
                If txtPrezzo.Text = "-" Then
                    valPrezzo = 0
                ElseIf Not Decimal.TryParse(txtPrezzo.Text, System.Globalization.NumberStyles.Any, System.Globalization.CultureInfo.CurrentCulture, valPrezzo) Then
                    ' Conversion under the current culture; the lone "," and "-" cases above, and
                    ' any other text that does not convert such as "-,", give 0.
                    valPrezzo = 0
                End If
            End If
        Else
            valPrezzo = 0
        End If
        Dim intIDArt As Integer

        If VerificaLunghezzaNulla.Len2(txtIDArticolo.Text) = 0 Then
            intIDArt = 0
        Else
            intIDArt = txtIDArticolo.Text
        End If

        Dim IDCODIVAART As Integer = SQL_RecuperaIDCodIvaArt(intIDArt)

        ' txtPrezzo_KeyPress empties txtPrz4Dec when VAT-inclusive entry is off, so a freshly
        ' typed net is grossed up from the typed value; otherwise the unrounded four-decimal net
        ' is used, so the gross is not built from an already rounded net.
        If VerificaLunghezzaNulla.Len2(txtPrz4Dec.Text) = 0 Then
            Dim valdec As Decimal = CalcoloIVA(valPrezzo, IDCODIVAART)
            txtPrezzoIvato.Text = FormatNumber(valdec, SQL_intNumDecPrz())
        Else
            Dim valdec As Decimal = CalcoloIVA(txtPrz4Dec.Text, IDCODIVAART)
            txtPrezzoIvato.Text = FormatNumber(valdec, SQL_intNumDecPrz())
        End If

        txtPrezzo.Text = FormatNumber(valPrezzo, SQL_intNumDecPrz())
        ' The four-decimal net is recomputed from the rounded gross just written, so txtPrz4Dec
        ' always matches what txtPrezzoIvato shows.
        txtPrz4Dec.Text = FormatNumber((scorporoIVA(txtPrezzoIvato.Text, IDCODIVAART)), 4)


    End Sub


#End Region

#Region "Key down"

    Private Sub txtCodArticolo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodArticolo.KeyDown
        ' These checks run on every key, not only Enter, so any key in an empty code box just
        ' keeps focus there.
        If VerificaInserimentoNominativo() = False Then Exit Sub
        If VerificaLunghezzaNulla.Len2(txtCodArticolo.Text) = 0 Then
            txtCodArticolo.Focus()
            Exit Sub
        End If
        Dim IDListino As Integer = Convert.ToInt32(cmbListino.SelectedValue)
        If e.KeyCode = Keys.Enter Then
            ' No exact match: codes starting with the text open the article picker in "starts
            ' with" mode; otherwise the user is offered to register a new article and add it to
            ' the document.
            If SQL_VerEsistenzaCodArt(Trim(txtCodArticolo.Text), Nothing, Nothing) = False Then
                'FAI RICERCA COMMANDO
                If SQL_VerEsistenzaCodArtCheIniziaPer(Trim(txtCodArticolo.Text)) = True Then
                    Dim f As New selezionaArt
                    f.Owner = Me
                    f.opzCheInizianoPer.Checked = True
                    f.DocAttivo(intTipoDocumento, opzInsPrzIvato.Checked, IDListino, Trim(txtCodArticolo.Text), Nothing)
                    f.Text = My.Application.Info.Title & " - Elenco Articoli"
                    ' Reads as (Trim(...) = Nothing) = False, i.e. the code box is not empty,
                    ' since a Nothing string compares equal to "".
                    If Trim(txtCodArticolo.Text) = Nothing = False Then f.txtCodArticolo.Focus()
                    f.ShowDialog()
                    txtCodArticolo.Focus()
                Else
                    'EVRALIX INSERIMENTO RAPIDO ARTICOLO
                    If MessageBox.Show("Codice articolo non trovato. " + vbCrLf +
                                            "Si desidera Registrare un Nuovo Articolo e inserirlo nel documento?" & vbCrLf &
                                            "Si: Registra e inserisci " + vbCrLf + "No: Chiudi", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                        AperturaForm.RegistraEInserisciArticoloInDocumento(Me, intTipoDocumento, Nothing)
                        Exit Sub
                    End If

                End If

            Else
                ' The code exists but several articles share it, so the picker opens in "equal to
                ' code" mode to let the user choose one.
                If cl._sqlScalar_int("SELECT COUNT (*) FROM ARTICOLI WHERE CodiceArticolo = '" & Apici(Trim(txtCodArticolo.Text)) & "'", Nothing) > 1 Then
                    Dim f As New selezionaArt
                    f.Owner = Me
                    f.opzUgualeACodArt.Checked = True
                    f.DocAttivo(intTipoDocumento, opzInsPrzIvato.Checked, IDListino, Trim(txtCodArticolo.Text), Nothing)
                    f.Text = My.Application.Info.Title & " - Elenco Articoli"
                    If Trim(txtCodArticolo.Text) = Nothing = False Then f.txtCodArticolo.Focus()
                    f.ShowDialog()

                Else

                    Dim strCodArticolo As String = Trim(txtCodArticolo.Text)
                    ' A single matching article is loaded into the quick entry panel and focus
                    ' goes to quantity; txtFocusSu brings focus back to the code box after the
                    ' line is added.
                    intIDArticolo = SQL_RicavaIDDaCodArt(strCodArticolo)
                    txtDescrArticolo.Text = Trim(cl.sqlScalar_str("SELECT Descrizione FROM ARTICOLI WHERE IDArticolo = '" & intIDArticolo & "'"))
                    txtInserimentorapido(intIDArticolo)
                    txtQta.Focus()

                    txtQta.Focus()
                    txtFocusSu.Text = "txtCodArticolo"
                End If
            End If
        End If
    End Sub


#End Region

#Region "Pannello inserimento rapido"

    Private Sub txtQta_KeyDown(sender As Object, e As KeyEventArgs) Handles txtQta.KeyDown
        ' Tab is moved on explicitly with SelectNextControl (forward, tab stops only, nested,
        ' wrapping).
        If e.KeyCode = Keys.Tab Then
            SelectNextControl(sender, True, True, True, True)
        End If
        ' Enter first fixes the net/gross pair and the manual price fields, then adds the line,
        ' then returns focus to the field named in txtFocusSu; the price boxes' Enter handlers do
        ' the same and must stay in step with this one.
        If e.KeyCode = Keys.Enter Then
            ValorizzaVariabiliPrzManuali()
            AggiungiDaPannelloInsRapido()
            If txtFocusSu.Text = "txtCodArticolo" Then
                txtCodArticolo.Focus()
            Else
                If txtFocusSu.Text = "txtDescrArticolo" Then
                    txtDescrArticolo.Focus()
                Else
                    ' For barcode entry the box is also cleared, ready for the next scan; any
                    ' other or empty value falls back to the code box.
                    If txtFocusSu.Text = "txtBarcode" Then
                        txtBarcode.Text = Nothing
                        txtBarcode.Focus()
                    Else
                        txtCodArticolo.Focus()
                    End If
                End If
            End If
        End If
    End Sub

#End Region

#Region "Prezzo ivato  datagrid"

    ''' <summary>
    ''' Same Tab/Enter flow as txtQta_KeyDown.
    ''' </summary>
    Private Sub txtPrezzoIvato_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPrezzoIvato.KeyDown
        If e.KeyCode = Keys.Tab Then
            SelectNextControl(sender, True, True, True, True)
        End If
        If e.KeyCode = Keys.Enter Then
            ValorizzaVariabiliPrzManuali()
            AggiungiDaPannelloInsRapido()
            If txtFocusSu.Text = "txtCodArticolo" Then
                txtCodArticolo.Focus()
            Else
                If txtFocusSu.Text = "txtDescrArticolo" Then
                    txtDescrArticolo.Focus()
                Else
                    If txtFocusSu.Text = "txtBarcode" Then
                        txtBarcode.Text = Nothing
                        txtBarcode.Focus()
                    Else
                        txtCodArticolo.Focus()
                    End If
                End If
            End If
        End If
    End Sub
#End Region

#Region "Prezzo  datagrid"

    ''' <summary>
    ''' Same Tab/Enter flow as txtQta_KeyDown.
    ''' </summary>
    Private Sub txtPrezzo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPrezzo.KeyDown
        If e.KeyCode = Keys.Tab Then
            SelectNextControl(sender, True, True, True, True)
        End If
        If e.KeyCode = Keys.Enter Then
            ValorizzaVariabiliPrzManuali()
            AggiungiDaPannelloInsRapido()
            If txtFocusSu.Text = "txtCodArticolo" Then
                txtCodArticolo.Focus()
            Else
                If txtFocusSu.Text = "txtDescrArticolo" Then
                    txtDescrArticolo.Focus()
                Else
                    If txtFocusSu.Text = "txtBarcode" Then
                        txtBarcode.Text = Nothing
                        txtBarcode.Focus()
                    Else
                        txtCodArticolo.Focus()
                    End If
                End If
            End If
        End If
    End Sub

#End Region

    Public Sub ValorizzaVariabiliPrzManuali()
        Dim A As Decimal
        Dim B As Decimal
        Dim intIDArt As Integer
        If VerificaLunghezzaNulla.Len2(txtIDArticolo.Text) = 0 Then
            intIDArt = 0
        Else
            intIDArt = txtIDArticolo.Text
        End If

        Dim ID_IVA_Predef As Integer
        Dim IDListino As Integer = Convert.ToInt32(cmbListino.SelectedValue())
        ' The VAT code here comes from the customer (when ANAGRAFICA.SelezionataIVA is set) or
        ' from the document options, not from the article as in the LostFocus handlers, so the
        ' same price can convert differently here.
        Dim Selezionat_Iva_Predef As Boolean = cl.sqlScalar_bit("SELECT SelezionataIVA FROM ANAGRAFICA WHERE IDAnagrafica = '" & intIDCliente & "'")


        If Selezionat_Iva_Predef = True Then
            ID_IVA_Predef = SQL_IvaPredefinitaCliente(intIDCliente)
        Else

            Dim clup As ClassUltimoPrezzo = New ClassUltimoPrezzo
            clup.IntTipoDocumento = intTipoDocumento
            ' txtIDAnagrafica must hold a number; the same ID is given as both customer and
            ' supplier.
            clup.IntIDCliente = Convert.ToInt32(txtIDAnagrafica.Text)
            clup.IntIDFornitore = Convert.ToInt32(txtIDAnagrafica.Text)
            clup.IntIDArticolo = intIDArt
            clup.BitIVAPredefinita = Selezionat_Iva_Predef
            clup.IntIDListino = IDListino
            clup.RecuperaValoreIdCodIvaDaOpzDocumenti(intTipoDocumento)
            ID_IVA_Predef = clup.IntIDCIva

        End If
        ' In VAT-inclusive mode the typed gross is the source and the net is derived from it;
        ' otherwise the typed net is stored unrounded in txtPrz4Dec and the gross is computed from
        ' it.
        If opzInsPrzIvato.Checked Then
            If VerificaLunghezzaNulla.Len2(txtPrezzoIvato.Text) = 0 Then
                B = 0
            Else
                B = Convert.ToDecimal(txtPrezzoIvato.Text)
            End If
            txtPrz4Dec.Text = scorporoIVA(B, ID_IVA_Predef)
            ' txtPrezzo shows the net rounded to SQL_intNumDecPrz places, while txtPrz4Dec keeps
            ' the full value from scorporoIVA.
            txtPrezzo.Text = FormatNumber(txtPrz4Dec.Text, SQL_intNumDecPrz())
        Else
            If VerificaLunghezzaNulla.Len2(txtPrezzo.Text) = 0 Then
                A = 0
            Else
                A = CDec(txtPrezzo.Text)
            End If
            txtPrz4Dec.Text = A
            txtPrezzoIvato.Text = FormatNumber(CalcoloIVA(txtPrz4Dec.Text, ID_IVA_Predef), SQL_intNumDecPrz())
        End If
        ' The final text box values are copied into the fields, so the two box pairs and the
        ' fields agree when the line is added.
        If VerificaLunghezzaNulla.Len2(txtPrz4Dec.Text) = 0 Then
            valPrz4decManuale_textBox = 0
        Else
            valPrz4decManuale_textBox = Convert.ToDecimal(txtPrz4Dec.Text)
        End If
        If VerificaLunghezzaNulla.Len2(txtPrezzoIvato.Text) = 0 Then
            valPrzManualeIvato = 0
        Else
            valPrzManualeIvato = Convert.ToDecimal(txtPrezzoIvato.Text)
        End If
    End Sub

    Private Sub txtPrezzo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPrezzo.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii < 48 And KeyAscii <> 24 And KeyAscii <> 8 And KeyAscii <> 44 And KeyAscii <> 45 And KeyAscii <> 46 THEN
            KeyAscii = 0
        ElseIf KeyAscii > 57 THEN
            KeyAscii = 0
        End If
        If e.KeyChar.ToString = "." Then KeyAscii = 44

        If KeyAscii = 44 And txtPrezzo.Text.IndexOf(",") >= 0 THEN
            KeyAscii = 0
        End If
        If KeyAscii = 45 And txtPrezzo.Text.IndexOf("-") >= 0 THEN
            KeyAscii = 0
        End If
        e.KeyChar = Chr(KeyAscii)
        ' This runs for every key, even one the filter rejected, and empties txtPrz4Dec so
        ' txtPrezzo_LostFocus grosses up the typed net instead of a stale four-decimal value.
        If opzInsPrzIvato.Checked = False Then txtPrz4Dec.Text = Nothing
    End Sub


    Private Sub cmbMagazzino_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbMagazzino.KeyDown
        If e.KeyCode = Keys.Enter Then
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub btnAggiungiAlDoc_Click(sender As Object, e As EventArgs) Handles btnAggiungiAlDoc.Click
        ' Same order as the Enter handlers: prices first, then the line; focus always returns to
        ' the description box, whatever txtFocusSu holds.
        ValorizzaVariabiliPrzManuali()
        AggiungiDaPannelloInsRapido()
        txtDescrArticolo.Focus()
    End Sub

    Public Sub AggiungiArticoloAssociato(intIDArt As Integer, intIDMag As Integer, valQta As Single, _intIDArtAssociato As Integer)
        ' An exception from VerificaTipologiaArt is shown to the user and resets
        ' IntArticoloAssociato; on success the flag stays 1.
        Try
            If VerificaInserimentoNominativo() = False Then Exit Sub
            IntArticoloAssociato = 1
            intIDArtAssociato = _intIDArtAssociato
            VerificaTipologiaArt(intIDArt, intIDMag, valQta)
        Catch ex As Exception
            IntArticoloAssociato = 0
            MessageBox.Show(ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Public Sub AggiungiDaPannelloInsRapido()
        If VerificaInserimentoNominativo() = False Then Exit Sub
        insPrzManuale = True
        ' Both a description and a loaded article ID are required; either missing stops the add,
        ' clears insPrzManuale and puts focus on the description.
        If VerificaLunghezzaNulla.Len2(txtDescrArticolo.Text) = 0 Then
            MessageBoxAutoClose.Show("Inserire la descrizione!", "attenzione")
            txtDescrArticolo.Focus()
            insPrzManuale = False
            Exit Sub
        End If
        If VerificaLunghezzaNulla.Len2(txtIDArticolo.Text) = 0 Then
            MessageBoxAutoClose.Show("rticolo non caricato correttamente!", "attenzione")
            txtDescrArticolo.Focus()
            insPrzManuale = False
            Exit Sub
        End If
        Dim MagAttivo As Integer
        MagAttivo = cmbMagazzino.SelectedValue
        Dim QtaTemp As Single
        ' An empty quantity here means 0, unlike barcode entry, where an empty box means 1.
        If VerificaLunghezzaNulla.Len2(txtQta.Text) = 0 Then
            QtaTemp = 0
        Else
            QtaTemp = Convert.ToSingle(txtQta.Text)
        End If
        intIDArticolo = Convert.ToInt32(txtIDArticolo.Text)
        VerificaTipologiaArt(intIDArticolo, MagAttivo, QtaTemp)
        ' After the line is added, the panel is reset: code, description and article emptied,
        ' prices zeroed with their display decimals, quantity back to 1.
        txtCodArticolo.Text = Nothing
        txtCodMultiplo.Text = Nothing
        bitAvviaFiltro = False
        Me.txtDescrArticolo.Text = Nothing
        txtIDArticolo.Text = Nothing
        txtPrz4Dec.Text = FormatNumber(0, 4)
        txtPrezzo.Text = FormatNumber(0, SQL_intNumDecPrz())
        txtPrezzoIvato.Text = FormatNumber(0, SQL_intNumDecPrz())
        txtQta.Text = "1"
        txtDescrArticolo.Focus()
        insPrzManuale = False
        bitAvviaFiltro = True
        Dim IDmag As Integer = cl._sqlScalar_int("SELECT IDMagazzinoPredef FROM TAB_PARAMETRI", Nothing)
        ' A non-zero IDMagazzinoPredef counts as True and is selected; 0 falls back to warehouse
        ' 1.
        If IDmag Then
            cmbMagazzino.SelectedValue = IDmag
        Else
            cmbMagazzino.SelectedValue = 1
        End If
    End Sub

End Class
