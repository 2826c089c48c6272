Imports ObveVik.VariabiliGlobali
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports ClosedXML.Excel
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports Zen.Barcode
Partial Public Class Form_DDTFornitori
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the user leaves the VAT-inclusive price box and derives the net price from it. A
    ''' lone "," or "-" counts as zero, as does an empty box; the KeyPress filter lets either be
    ''' typed on its own. The VAT code comes from the article in txtIDArticolo, so the split depends
    ''' on which article is loaded at that moment.
    ''' </summary>
    Private Sub txtPrezzoIvato_LostFocus(sender As Object, e As EventArgs) Handles txtPrezzoIvato.LostFocus
        WhiteColor(txtPrezzoIvato)
        If InStr(txtPrezzoIvato.Text, ",") = 0 And Len(txtPrezzoIvato.Text) - InStrRev(txtPrezzoIvato.Text, ".") <> 3 Then txtPrezzoIvato.Text = txtPrezzoIvato.Text.Replace(".", ",")

        Dim dblCalcolaImporto As Decimal
        Dim intCodIva As Integer

        If Len2(txtPrezzoIvato.Text) <> 0 Then
            If txtPrezzoIvato.Text = "," Then
                dblCalcolaImporto = 0
            ElseIf txtPrezzoIvato.Text = "-" Then
                dblCalcolaImporto = 0
            Else
                ' The text is read as a Decimal in the current culture; with a comma separator,
                ' "12,5" becomes 12.5. Text that is no number, such as "-,", counts as zero.
                dblCalcolaImporto = DbDecimal(txtPrezzoIvato.Text)
            End If
        Else
            dblCalcolaImporto = 0
        End If

        Dim intIDArticolo As Integer
        ' An empty article id becomes 0, and that 0 is still passed to SQL_RecuperaIDCodIvaArt to
        ' get a VAT code.
        If Len2(txtIDArticolo.Text) = 0 Then
            intIDArticolo = 0
        Else
            intIDArticolo = txtIDArticolo.Text
        End If

        intCodIva = SQL_RecuperaIDCodIvaArt(intIDArticolo)

        ' The gross price is redisplayed rounded to SQL_intNumDecPrz decimals. The net is written
        ' twice: once rounded the same way for display, and once with four decimals in txtPrz4Dec.
        ' Example: if scorporoIVA returns 10.655737 and SQL_intNumDecPrz is 2, txtPrezzo shows
        ' 10,66 and txtPrz4Dec shows 10,6557. txtPrezzo_LostFocus later rebuilds the gross from
        ' the four-decimal value.
        txtPrezzoIvato.Text = FormatNumber(dblCalcolaImporto, SQL_intNumDecPrz)
        txtPrezzo.Text = FormatNumber(scorporoIVA(dblCalcolaImporto, intCodIva), SQL_intNumDecPrz)
        txtPrz4Dec.Text = FormatNumber(scorporoIVA(dblCalcolaImporto, intCodIva), 4)
    End Sub
    ''' <summary>
    ''' Filters keys for the gross price. It keeps digits, backspace (8), 24, comma (44), minus (45)
    ''' and full stop (46), and turns every other key into Chr(0). The checks run in this order:
    ''' range, then mapping the full stop to a comma, then the single-comma and single-minus rules.
    ''' </summary>
    Private Sub txtPrezzoIvato_KeyPress(ByVal sender As Object, ByVal e As Windows.Forms.KeyPressEventArgs) Handles txtPrezzoIvato.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii < 48 And KeyAscii <> 24 And KeyAscii <> 8 And KeyAscii <> 44 And KeyAscii <> 45 And KeyAscii <> 46 Then KeyAscii = 0
        If KeyAscii > 57 Then KeyAscii = 0
        ' The full stop is mapped to a comma only after the range tests, which let 46 through, so
        ' either key gives the decimal comma.
        If e.KeyChar = "." Then KeyAscii = 44
        ' A comma or minus is refused when the current text already holds one anywhere; the
        ' position of the minus is not checked.
        If KeyAscii = 44 And txtPrezzoIvato.Text.IndexOf(",") >= 0 Then KeyAscii = 0
        If KeyAscii = 45 And txtPrezzoIvato.Text.IndexOf("-") >= 0 Then KeyAscii = 0
        e.KeyChar = Chr(KeyAscii)
    End Sub
    Private Sub txtPrezzo_GotFocus(sender As Object, e As EventArgs) Handles txtPrezzo.GotFocus
        YellowColor(txtPrezzo)
    End Sub
    ''' <summary>
    ''' Runs when the user leaves the net price box and rebuilds the gross price from it. If
    ''' txtPrz4Dec holds a value, the gross comes from that four-decimal net instead of the typed,
    ''' rounded one. This way a gross-to-net-to-gross round trip does not pick up rounding drift.
    ''' </summary>
    Private Sub txtPrezzo_LostFocus(sender As Object, e As EventArgs) Handles txtPrezzo.LostFocus
        WhiteColor(txtPrezzo)
        If InStr(txtPrezzo.Text, ",") = 0 And Len(txtPrezzo.Text) - InStrRev(txtPrezzo.Text, ".") <> 3 Then txtPrezzo.Text = txtPrezzo.Text.Replace(".", ",")

        Dim DblCalcolaImporto As Decimal

        If Len2(txtPrezzo.Text) <> 0 Then
            If txtPrezzo.Text = "," Then
                DblCalcolaImporto = 0
            ElseIf txtPrezzo.Text = "-" Then
                DblCalcolaImporto = 0
            Else
                DblCalcolaImporto = DbDecimal(txtPrezzo.Text)
            End If
        Else
            DblCalcolaImporto = 0
        End If

        Dim intCodIva As Integer
        Dim intIDArticolo As Integer
        If Len2(txtIDArticolo.Text) = 0 Then
            intIDArticolo = 0
        Else
            intIDArticolo = txtIDArticolo.Text
        End If

        intCodIva = SQL_RecuperaIDCodIvaArt(intIDArticolo)

        If Len2(txtPrz4Dec.Text) = 0 Then
            txtPrezzoIvato.Text = FormatNumber(CalcoloIVA(DblCalcolaImporto, intCodIva), SQL_intNumDecPrz)
        Else

            ' txtPrz4Dec.Text is passed as a string and converted implicitly by the call.
            txtPrezzoIvato.Text = FormatNumber(CalcoloIVA(txtPrz4Dec.Text, intCodIva), SQL_intNumDecPrz)
        End If


        ' The four-decimal net is then recomputed from the gross just formatted. After this
        ' handler, txtPrz4Dec always follows the displayed gross price.
        txtPrezzo.Text = FormatNumber(DblCalcolaImporto, SQL_intNumDecPrz)
        txtPrz4Dec.Text = FormatNumber(scorporoIVA(txtPrezzoIvato.Text, intCodIva), 4)
    End Sub
    Private Sub txtPrezzo_KeyPress(ByVal sender As Object, ByVal e As Windows.Forms.KeyPressEventArgs) Handles txtPrezzo.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii < 48 And KeyAscii <> 24 And KeyAscii <> 8 And KeyAscii <> 44 And KeyAscii <> 45 And KeyAscii <> 46 Then KeyAscii = 0
        If KeyAscii > 57 Then KeyAscii = 0
        If e.KeyChar = "." Then KeyAscii = 44
        If KeyAscii = 44 And txtPrezzo.Text.IndexOf(",") >= 0 Then KeyAscii = 0
        If KeyAscii = 45 And txtPrezzo.Text.IndexOf("-") >= 0 Then KeyAscii = 0
        e.KeyChar = Chr(KeyAscii)

        ' When VAT-inclusive entry is off, any keystroke in the net box clears txtPrz4Dec. That
        ' sends the LostFocus handler down the branch that uses the typed net. When the option is
        ' on, the four-decimal value is kept.
        If Not opzInsPrzIvato.Checked Then txtPrz4Dec.Text = Nothing
    End Sub
    ''' <summary>
    ''' Enter moves focus forward to the next tab-stop control, looking into nested containers and
    ''' wrapping around at the end.
    ''' </summary>
    Private Sub cmbMagazzino_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbMagazzino.KeyDown
        If e.KeyCode = Keys.Return Then SelectNextControl(sender, True, True, True, True)
    End Sub
    ''' <summary>
    ''' Loads the saved document with this IDDocumento into the form for editing. It switches the
    ''' save button to "Modifica" and clears Registra, which stops
    ''' InserisciPagamentiPredefinitiAutom from recalculating. For every row the reader returns, it
    ''' fills the header, totals, expense, transport, payment, cost centre and options, then loads
    ''' details, included documents, supplier data and attachments.
    ''' </summary>
    Public Sub SQLVIsualizzaDocumento(intIDBollaAcq As Integer)


        btnRegistra.Text = "Modifica"
        Registra = False

        Dim strSQL As String
        Dim drDataReader As SqlDataReader
        Dim strNum2 As String
        Dim dblPrezzoSpesa As Decimal
        Dim dblAliqIVASpesa As Decimal


        strSQL = "SELECT * FROM TabDocumenti " &
             "WHERE IDDocumento = '" & intIDBollaAcq & "'"

        txtIDBolla.Text = intIDBollaAcq


        ' With CommandBehavior.CloseConnection, the underlying connection closes when the reader
        ' is closed.
        drDataReader = cl._command_for_SqlDataReader(strSQL).ExecuteReader(CommandBehavior.CloseConnection)
        Try
        While drDataReader.Read
            With drDataReader
                ' OrElse checks for DBNull before comparing with 0. A missing or zero supplier
                ' leaves intIDFornitore at 0, and that 0 is then used for the supplier lookup and
                ' for DatiAnagraficaModificati.
                If drDataReader("IDAnagrafica") Is DBNull.Value OrElse drDataReader("IDAnagrafica") = 0 Then
                    intIDFornitore = 0
                    txtNomInModifica.Text = Nothing
                Else
                    intIDFornitore = Trim(drDataReader("IDAnagrafica"))
                    txtNomInModifica.Text = Trim(drDataReader("RagSociale_Nominativo"))
                End If

                txtIDFornitore.Text = intIDFornitore


                Dim intNumDoc As Integer = Trim(drDataReader("NumeroDocumento"))
                txtNumDoc.Text = drDataReader("NumeroDocumento")


                If drDataReader("NumSec") Is DBNull.Value Then
                    strNum2 = Nothing
                Else
                    strNum2 = Trim(drDataReader("NumSec"))
                End If
                cmbNr2.Text = strNum2

                ' When the stored date exists, it sets the picker, DataDocumento and
                ' intAnnoDocumento. When it is missing, only the year is read from AnnoDocumento,
                ' and the picker and DataDocumento keep their previous values.
                _dataRegistrazioneOriginale = ToNullableDate(ReaderValue(drDataReader, "DataDocumento"))
                If _dataRegistrazioneOriginale.HasValue Then
                    ImpostaDateTimePickerSicura(dteDataRegDoc, _dataRegistrazioneOriginale.Value)
                    DataDocumento = _dataRegistrazioneOriginale.Value.Date
                    intAnnoDocumento = _dataRegistrazioneOriginale.Value.Year
                Else
                    intAnnoDocumento = DbInteger(ReaderValue(drDataReader, "AnnoDocumento"))
                End If

                If drDataReader("DataDDT") IsNot DBNull.Value Then
                    ImpostaDateTimePickerSicura(dteDataDDT, ReaderValue(drDataReader, "DataDDT"))
                End If

                If drDataReader("IDUtente") Is DBNull.Value OrElse drDataReader("IDUtente") = 0 Then
                    intIDUtente = 0
                Else
                    intIDUtente = drDataReader("IDUtente")
                End If


                If .Item("NumDDT") IsNot DBNull.Value Then
                    txtNumDDT.Text = Trim(.Item("NumDDT"))
                End If

                ' Document totals use SQL_intNumDecTotDoc decimals, while the expense amount and
                ' VAT rate below always use 2 and the discount uses 1.
                txtTotIvato.Text = FormatNumber(.Item("TotaleIvato"), SQL_intNumDecTotDoc)
                txtTotImponibile.Text = FormatNumber(.Item("TotaleImponibile"), SQL_intNumDecTotDoc)
                txtTotIVA.Text = FormatNumber(.Item("TotaleIVA"), SQL_intNumDecTotDoc)

                'Recupera Spese Doc

                If .Item("DescrizioneSpesa") Is DBNull.Value OrElse Len2(.Item("DescrizioneSpesa")) = 0 Then
                    txtSpesa.Text = Nothing
                Else
                    txtSpesa.Text = .Item("DescrizioneSpesa")
                End If

                If .Item("PrezzoSpesa") Is DBNull.Value OrElse Len2(.Item("PrezzoSpesa")) = 0 Then
                    dblPrezzoSpesa = 0
                Else
                    dblPrezzoSpesa = .Item("PrezzoSpesa")
                End If

                If .Item("AliqIVASpesa") Is DBNull.Value OrElse Len2(.Item("AliqIVASpesa")) = 0 Then
                    dblAliqIVASpesa = 0
                Else
                    dblAliqIVASpesa = .Item("AliqIVASpesa")
                End If

                If .Item("IDSpesaDoc") Is DBNull.Value OrElse .Item("IDSpesaDoc") = 0 Then
                    txtIdSpesa.Text = 0
                Else
                    txtIdSpesa.Text = .Item("IDSpesaDoc")
                End If

                ' The expense rate, expense amount and discount boxes are written while
                ' bitAvviaFiltro is False. The flag is set back to True straight after the
                ' discount.
                bitAvviaFiltro = False
                txtAliqIvaSpesa.Text = FormatNumber(dblAliqIVASpesa, 2)
                txtImportoSpese.Text = FormatNumber(dblPrezzoSpesa, 2)
                If .Item("Sconto") Is DBNull.Value OrElse Len2(.Item("Sconto")) = 0 Then
                    txtScontoTot.Text = FormatNumber(0, 1)
                Else
                    txtScontoTot.Text = FormatNumber(.Item("Sconto"), 1)
                End If

                bitAvviaFiltro = True

                If .Item("OraTrasporto") Is DBNull.Value Then
                    txtOraTrasporto.Text = Nothing
                Else
                    txtOraTrasporto.Text = .Item("OraTrasporto")
                End If

                cmbAMezzo.Text = .Item("SpedizioneMezzo")
                cmbCausale.Text = .Item("CausaleTrasporto")
                cmbPorto.Text = .Item("Porto")
                cmbVettore.Text = .Item("Vettore")
                cmbAspetto.Text = .Item("ColliAspetto")
                txtNumColli.Text = .Item("ColliNum")
                txtPeso.Text = .Item("Peso")
                txtNoteGeneriche.Text = .Item("NoteGeneriche")
                cmbNotePieDiPagina.Text = .Item("NotePieDiPagina")
                If .Item("DataTrasporto") Is DBNull.Value Then
                    dteInizioTrasporto.Text = Nothing
                Else
                    dteInizioTrasporto.Text = .Item("DataTrasporto")
                End If

                Dim intIDModPagamento As Integer
                ' OrElse avoids comparing DBNull with 0. SelectedValue picks the payment entry
                ' whose bound value equals the stored id.
                If .Item("IDModPagamento") Is DBNull.Value OrElse .Item("IDModPagamento") = 0 Then
                    cmbPagamento.Text = Nothing
                    intIDModPagamento = 0
                Else
                    intIDModPagamento = .Item("IDModPagamento")
                    cmbPagamento.SelectedValue = intIDModPagamento
                End If

                ' The payment filter receives the document id together with the form's current
                ' intTipoDocumento.
                FiltraPagamentiAlFornitore(intIDBollaAcq, intTipoDocumento)

                If .Item("Acconto") Is DBNull.Value OrElse Len2(.Item("Acconto")) = 0 Then
                Else
                    Dim staccSEPA As Decimal = .Item("Acconto")
                End If

                ' Amounts already paid and still to pay are shown with two fixed decimals.
                txtSaldato.Text = FormatNumber(.Item("TotaleSaldato"), 2)
                txtDaSaldare.Text = FormatNumber(.Item("TotaleSaldoResiduo"), 2)

                If .Item("IDCentroDiCosto") Is DBNull.Value Then
                    cmbCentriDiCosto.Text = Nothing
                Else
                    ' Convert.ToInt32 gives SelectedValue an Integer to match against the combo's
                    ' bound values.
                    cmbCentriDiCosto.SelectedValue = Convert.ToInt32(.Item("IDCentroDiCosto"))
                End If

                ' ToString turns a DBNull free field into an empty string instead of failing the
                ' assignment.
                txtLibero1.Text = .Item("Libero1").ToString
                txtLibero2.Text = .Item("Libero2").ToString
                txtLibero3.Text = .Item("Libero3").ToString

                ' A null flag means the document is treated as net-price. The flag is restored
                ' before SelezionaIvatoNonIvato and the detail load run.
                If .Item("DocConPrzIvati") Is DBNull.Value Then
                    opzInsPrzIvato.Checked = False
                Else
                    opzInsPrzIvato.Checked = .Item("DocConPrzIvati")
                End If

                SelezionaIvatoNonIvato()

                SQLvisDettDocCaricato(intIDBollaAcq)
                FormattaDGCelleLottiEScadenze()

                FiltraDocInclusi(intIDBollaAcq, intTipoDocumento)

                Dim ds As DataSet
                ' Loads the supplier's master record by id. Every returned row is copied into the
                ' same boxes, so the last row wins; with no rows, the boxes keep what they held
                ' before.
                ds = SQL_DSAnagrafica("AND IDAnagrafica ='" & intIDFornitore & "'")
                For i As Integer = 0 To ds.Tables(0).Rows.Count - 1

                    txtIDTipologiaSoggetto.Text = ds.Tables(0).Rows(i).Item("IDTipologia")
                    txtTipoContatto.Text = ds.Tables(0).Rows(i).Item("TipoContatto")
                    txtRagSoc_D.Text = ds.Tables(0).Rows(i).Item("DescrizioneNominativo").ToString
                    txtIndirizzo_D.Text = ds.Tables(0).Rows(i).Item("Indirizzo").ToString
                    txtCittà_D.Text = ds.Tables(0).Rows(i).Item("Città").ToString
                    txtProvincia_D.Text = ds.Tables(0).Rows(i).Item("Provincia").ToString
                    txtCap_D.Text = ds.Tables(0).Rows(i).Item("Cap").ToString
                    cmbNazione_D.Text = ds.Tables(0).Rows(i).Item("Nazione").ToString
                    txtPIVA_D.Text = ds.Tables(0).Rows(i).Item("Piva").ToString
                    txtCF_D.Text = ds.Tables(0).Rows(i).Item("CodiceFiscale").ToString


                Next

                ' Tab_FileAllegati is called inside the reader loop, once per document row read.
                Tab_FileAllegati()
            End With

        End While
        Finally
            drDataReader.Close()
        End Try

        ' After all rows are read, DatiAnagraficaModificati decides whether to show the panel for
        ' updating the supplier data; if it does, Timer1 is started as well.
        If DatiAnagraficaModificati(intIDFornitore) Then
            pan_AggiornaDatiAnagrafici.Visible = True
            Timer1.Start()
        Else
            pan_AggiornaDatiAnagrafici.Visible = False
        End If

        lblUtente.Text = RecuperaNomeUtenteDoc(intIDBollaAcq)
    End Sub

    Private Sub txtNumDoc_GotFocus(sender As Object, e As EventArgs) Handles txtNumDoc.GotFocus
        YellowColor(txtNumDoc)
    End Sub

    Private Sub txtNumDoc_LostFocus(sender As Object, e As EventArgs) Handles txtNumDoc.LostFocus
        WhiteColor(txtNumDoc)
    End Sub
    Private Sub cmbNr2_GotFocus(sender As Object, e As EventArgs) Handles cmbNr2.GotFocus
        YellowColor(cmbNr2)
    End Sub

    Private Sub cmbNr2_LostFocus(sender As Object, e As EventArgs) Handles cmbNr2.LostFocus
        WhiteColor(cmbNr2)
    End Sub
    Private Sub txtCodArticolo_GotFocus(sender As Object, e As EventArgs) Handles txtCodArticolo.GotFocus
        YellowColor(txtCodArticolo)
    End Sub

    Private Sub txtCodArticolo_LostFocus(sender As Object, e As EventArgs) Handles txtCodArticolo.LostFocus
        WhiteColor(txtCodArticolo)
    End Sub

    Private Sub txtCodMultiplo_GotFocus(sender As Object, e As EventArgs) Handles txtCodMultiplo.GotFocus
        YellowColor(txtCodMultiplo)
    End Sub

    Private Sub txtCodMultiplo_LostFocus(sender As Object, e As EventArgs) Handles txtCodMultiplo.LostFocus
        WhiteColor(txtCodMultiplo)
    End Sub
    Private Sub txtBarcode_GotFocus(sender As Object, e As EventArgs) Handles txtBarcode.GotFocus
        YellowColor(txtBarcode)
    End Sub

    ''' <summary>
    ''' The barcode message is hidden only when the box is left empty; otherwise it stays as it was.
    ''' </summary>
    Private Sub txtBarcode_LostFocus(sender As Object, e As EventArgs) Handles txtBarcode.LostFocus
        WhiteColor(txtBarcode)
        If Len2(txtBarcode.Text) = 0 Then lblMsgBarcode.Visible = False
    End Sub

    Private Sub txtQta_GotFocus(sender As Object, e As EventArgs) Handles txtQta.GotFocus
        YellowColor(txtQta)
    End Sub

    ''' <summary>
    ''' Normalises the quantity on leaving its box. A lone "," or "-", or an empty box, becomes 0.
    ''' The value is held as a Single, about seven significant digits.
    ''' </summary>
    Private Sub txtQta_LostFocus(sender As Object, e As EventArgs) Handles txtQta.LostFocus
        WhiteColor(txtQta)
        If InStr(txtQta.Text, ",") = 0 And Len(txtQta.Text) - InStrRev(txtQta.Text, ".") <> 3 Then txtQta.Text = txtQta.Text.Replace(".", ",")

        Dim dblQta As Single

        If Len2(txtQta.Text) <> 0 Then
            If txtQta.Text = "," Then
                dblQta = 0
            ElseIf txtQta.Text = "-" Then
                dblQta = 0
            Else
                dblQta = DbDecimal(txtQta.Text)
            End If
        Else
            dblQta = 0
        End If

        ' Writing the Single back uses its default string form with no fixed decimals, so "2,50"
        ' comes back as "2,5".
        txtQta.Text = dblQta
    End Sub
    Private Sub txtNoteGeneriche_GotFocus(sender As Object, e As EventArgs) Handles txtNoteGeneriche.GotFocus
        YellowColor(txtNoteGeneriche)
    End Sub

    Private Sub txtNoteGeneriche_LostFocus(sender As Object, e As EventArgs) Handles txtNoteGeneriche.LostFocus
        WhiteColor(txtNoteGeneriche)
    End Sub

    Private Sub cmbNotePieDiPagina_GotFocus(sender As Object, e As EventArgs) Handles cmbNotePieDiPagina.GotFocus
        YellowColor(cmbNotePieDiPagina)
    End Sub

    Private Sub cmbNotePieDiPagina_LostFocus(sender As Object, e As EventArgs) Handles cmbNotePieDiPagina.LostFocus
        WhiteColor(cmbNotePieDiPagina)
    End Sub

    Private Sub cmbPagamento_GotFocus(sender As Object, e As EventArgs) Handles cmbPagamento.GotFocus
        YellowColor(cmbPagamento)
    End Sub

    Private Sub cmbPagamento_LostFocus(sender As Object, e As EventArgs) Handles cmbPagamento.LostFocus
        WhiteColor(cmbPagamento)
    End Sub
    ''' <summary>
    ''' Opens the supplier list for this document type with mode 2. The choice comes back through
    ''' the shared intElementoSel, which is reset to 0 first so that closing the list without a pick
    ''' reads as 0. Any exception is shown in a message, leaving the form as it stood when the
    ''' error occurred.
    ''' </summary>
    Private Sub btnVisFornitori_Click(sender As Object, e As EventArgs) Handles btnVisFornitori.Click
        Try

            intElementoSel = 0
            Call visElencoNominativiPerDoc(Me, intTipoDocumento, 2)

            Dim strNomVecchio As String
            strNomVecchio = Trim(txtNomInModifica.Text)

            If intElementoSel = 0 Or intElementoSel = 0 Then
                ' With no pick, the name box is set back to the trimmed name it held before the
                ' list opened.
                If Len2(strNomVecchio) = 0 Then txtNomInModifica.Text = Nothing Else txtNomInModifica.Text = strNomVecchio
            Else
                ' On a pick, the form-level supplier id is set first. FiltraDatiFornitore then
                ' fills the details and the default payment, and only after that can the payment
                ' recalculation see a chosen payment.
                intIDFornitore = intElementoSel
                txtIDFornitore.Text = intIDFornitore
                FiltraDatiFornitore(intElementoSel)
                InserisciPagamentiPredefinitiAutom()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "errore")
        End Try
    End Sub
    ''' <summary>
    ''' Recalculates payments only for a new document (Registra True) that has a payment chosen and
    ''' at least one detail row; otherwise it returns without doing anything.
    ''' </summary>
    Public Sub InserisciPagamentiPredefinitiAutom()
        If Registra Then
            If Len2(cmbPagamento.Text) = 0 Then Exit Sub
            If dgDettagli.RowCount = 0 Then Exit Sub
            RicalcolaSaldoPagamenti()
        End If
    End Sub
    ''' <summary>
    ''' Fills the supplier name, id box, payment, cost centre, address, tax codes and, for document
    ''' type 17, the price list from the supplier's master record. The parameter shadows the
    ''' form-level intIDFornitore, so this method never changes that field; the caller sets it.
    ''' </summary>
    Public Sub FiltraDatiFornitore(intIDFornitore As Integer)
        Dim strNomFornitore As String
        Dim intIDModPagamento As Integer
        Dim intIDListino As Integer

        Dim ds As DataSet
        ds = SQL_DSAnagrafica("AND IDAnagrafica ='" & intIDFornitore & "'")
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            strNomFornitore = ds.Tables(0).Rows(i).Item("DescrizioneNominativo").ToString

            txtNomInModifica.Text = Trim(strNomFornitore)
            txtIDFornitore.Text = intIDFornitore


            ' A null or zero payment id on the supplier falls back to
            ' SQL_Predefinto_InTabModalitaPagamento.
            If ds.Tables(0).Rows(i).Item("IDModPagamento") Is DBNull.Value Then
                intIDModPagamento = SQL_Predefinto_InTabModalitaPagamento()
                cmbPagamento.SelectedValue = intIDModPagamento
            Else
                intIDModPagamento = ds.Tables(0).Rows(i).Item("IDModPagamento")
                If intIDModPagamento = 0 Then intIDModPagamento = SQL_Predefinto_InTabModalitaPagamento()
                cmbPagamento.SelectedValue = intIDModPagamento
            End If
            Dim strCentroDiCosto As String

            ' The supplier stores a cost-centre code, which is turned into an ID through
            ' TabRifCodici, with quotes doubled for the SQL literal. A null code leaves the
            ' combo's current selection unchanged.
            If ds.Tables(0).Rows(i).Item("CodCentroDiCosto") Is DBNull.Value Then
                strCentroDiCosto = Nothing
            Else
                strCentroDiCosto = ds.Tables(0).Rows(i).Item("CodCentroDiCosto").ToString
                Dim intIDCentroDiCosto As Integer

                intIDCentroDiCosto = cl._sqlScalar_int("SELECT ID FROM TabRifCodici WHERE Codice ='" & strCentroDiCosto.Replace("'", "''") & "'", Nothing)
                cmbCentriDiCosto.SelectedValue = intIDCentroDiCosto
            End If

            Dim strIndirizzo As String = ds.Tables(0).Rows(i).Item("Indirizzo").ToString
            Dim strCittà As String = ds.Tables(0).Rows(i).Item("Città").ToString
            Dim strProvincia As String = ds.Tables(0).Rows(i).Item("Provincia").ToString
            Dim strCap As String = ds.Tables(0).Rows(i).Item("Cap").ToString
            txtIDTipologiaSoggetto.Text = ds.Tables(0).Rows(i).Item("IDTipologia")
            txtTipoContatto.Text = ds.Tables(0).Rows(i).Item("TipoContatto").ToString
            txtRagSoc_D.Text = strNomFornitore
            txtIndirizzo_D.Text = strIndirizzo
            txtCittà_D.Text = strCittà
            txtProvincia_D.Text = strProvincia
            txtCap_D.Text = strCap
            cmbNazione_D.Text = ds.Tables(0).Rows(i).Item("Nazione").ToString
            txtPIVA_D.Text = ds.Tables(0).Rows(i).Item("Piva").ToString
            txtCF_D.Text = ds.Tables(0).Rows(i).Item("CodiceFiscale").ToString


            ' The link for updating the holder's data is shown once a supplier's details have been
            ' filled in.
            lnkAggiornaDatiIntestatario.Visible = True

            ' The price list is set only when intTipoDocumento is 17; a supplier with no list gets
            ' list 1.
            If intTipoDocumento = 17 Then
                'listino numero 
                If ds.Tables(0).Rows(i).Item("Listino") Is DBNull.Value Then
                    intIDListino = 1
                    cmbListino.SelectedValue = intIDListino
                Else
                    intIDListino = ds.Tables(0).Rows(i).Item("Listino")
                    cmbListino.SelectedValue = intIDListino
                End If
            End If

        Next
    End Sub
End Class
