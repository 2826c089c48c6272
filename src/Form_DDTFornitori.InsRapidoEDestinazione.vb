Imports System.Data.SqlClient
Imports System.Drawing.Printing
Partial Public Class Form_DDTFornitori
    Inherits Form

    ''' <summary>
    ''' Handles keys in the article-code box. It runs the supplier check on every key press, but
    ''' only Enter does any work. On Enter it checks that the code exists, lets the user register an
    ''' unknown code, opens a chooser when several articles share the code, and otherwise loads the
    ''' single article into the quick-entry panel.
    ''' </summary>
    Private Sub txtCodArticolo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodArticolo.KeyDown
        If VerificaInserimentoFornitore() = True Then
            Dim intIDList As Integer
            ' The price list is taken from cmbListino only for document type 17. Nothing assigned
            ' to an Integer is 0, so every other type passes price list 0 to the chooser.
            If intTipoDocumento = 17 Then
                intIDList = DbInteger(cmbListino.SelectedValue)
            Else
                intIDList = Nothing
            End If

            ' This runs before the Enter test. KeyDown fires before the typed character reaches
            ' Text, so the first key pressed into an empty box also stops here, with focus left
            ' where it is.
            If Len2(txtCodArticolo.Text) = 0 Then
                txtCodArticolo.Focus()
                Exit Sub
            End If

            If e.KeyCode = Keys.Enter Then
                ' For an unknown code, a short notice is followed by a Yes/No question. Yes hands
                ' the trimmed code and the document type to
                ' AperturaForm.RegistraEInserisciArticoloInDocumento. Both answers exit, so
                ' nothing below runs for a code that does not exist.
                If SQL_VerEsistenzaCodArt(Trim(txtCodArticolo.Text), Nothing, Nothing) = False Then
                    MessageBoxAutoClose.Show("codice inesistente!", "attenzione")
                    Dim result As DialogResult = MessageBox.Show("Codice Articolo inesistente Si desidera Registrare un nuovo articolo ed inserirlo?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If result = DialogResult.Yes Then

                        Dim StrCodArt As String = Trim(txtCodArticolo.Text)
                        AperturaForm.RegistraEInserisciArticoloInDocumento(Me, intTipoDocumento, StrCodArt)
                        Exit Sub
                    Else
                        Exit Sub
                    End If
                End If

                ' Quotes are doubled so a code containing an apostrophe stays a single literal. A
                ' count above 1 means several articles share the code. The selezionaArt dialog
                ' then opens in exact-code mode with the document type, the VAT-inclusive flag and
                ' the price list, and the pick is made there rather than in this method.
                If cl._sqlScalar_int("SELECT COUNT (*) FROM ARTICOLI WHERE CodiceArticolo = '" & Trim(txtCodArticolo.Text).Replace("'", "''") & "'", Nothing) > 1 Then
                    Dim frm As New selezionaArt
                    frm.Owner = Me
                    frm.opzUgualeACodArt.Checked = True
                    frm.DocAttivo(intTipoDocumento, opzInsPrzIvato.Checked, intIDList, Trim(txtCodArticolo.Text), Nothing)
                    frm.Text = My.Application.Info.Title & " - Elenco Articoli"

                    If Trim(txtCodArticolo.Text) <> Nothing Then
                        frm.txtCodArticolo.Focus()
                    End If

                    frm.ShowDialog()
                Else
                    ' Exactly one match: the ID and description are loaded and
                    ' txtInserimentorapido fills the panel. txtFocusSu records that entry began in
                    ' the code box, so the Enter handlers of quantity and price send focus back
                    ' here.
                    Dim strCodArt As String = Trim(txtCodArticolo.Text)
                    intIDArticolo = SQL_RicavaIDDaCodArt(strCodArt)

                    txtDescrArticolo.Text = Trim(cl.sqlScalar_str("SELECT Descrizione FROM ARTICOLI WHERE IDArticolo = '" & intIDArticolo & "'"))

                    txtInserimentorapido(intIDArticolo)
                    txtQta.Focus()
                    txtQta.Focus()
                    txtFocusSu.Text = "txtCodArticolo"

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Tab moves to the next control. Enter first reads the manually typed prices through
    ''' ValorizzaVariabiliPrzManuali, so the row added by AggiungiDaPannelloInsRapido uses them, and
    ''' then returns focus to the box named in txtFocusSu.
    ''' </summary>
    Private Sub txtQta_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQta.KeyDown
        If e.KeyCode = Keys.Tab Then
            SelectNextControl(sender, True, True, True, True)
        End If
        If e.KeyCode = Keys.Enter Then
            ValorizzaVariabiliPrzManuali()
            Call AggiungiDaPannelloInsRapido()

            If txtFocusSu.Text = "txtCodArticolo" Then
                txtCodArticolo.Focus()
            ElseIf txtFocusSu.Text = "txtDescrArticolo" Then
                txtDescrArticolo.Focus()
            ElseIf txtFocusSu.Text = "txtBarcode" Then
                ' The barcode box is emptied before it gets focus, ready for the next scan. Any
                ' other or empty txtFocusSu value falls back to the code box.
                txtBarcode.Text = Nothing
                txtBarcode.Focus()
            Else
                txtCodArticolo.Focus()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same Enter sequence as the quantity box, so a row can also be committed from the net price
    ''' field. The three handlers are identical and need to change together.
    ''' </summary>
    Private Sub txtPrezzo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPrezzo.KeyDown
        If e.KeyCode = Keys.Tab Then
            SelectNextControl(sender, True, True, True, True)
        End If

        If e.KeyCode = Keys.Enter Then
            ValorizzaVariabiliPrzManuali()
            Call AggiungiDaPannelloInsRapido()

            If txtFocusSu.Text = "txtCodArticolo" Then
                txtCodArticolo.Focus()
            ElseIf txtFocusSu.Text = "txtDescrArticolo" Then
                txtDescrArticolo.Focus()
            ElseIf txtFocusSu.Text = "txtBarcode" Then
                txtBarcode.Text = Nothing
                txtBarcode.Focus()
            Else
                txtCodArticolo.Focus()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same sequence again, for the VAT-inclusive price field.
    ''' </summary>
    Private Sub txtPrezzoIvato_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPrezzoIvato.KeyDown
        If e.KeyCode = Keys.Tab Then
            SelectNextControl(sender, True, True, True, True)
        End If
        If e.KeyCode = Keys.Enter Then
            ValorizzaVariabiliPrzManuali()

            Call AggiungiDaPannelloInsRapido()

            If txtFocusSu.Text = "txtCodArticolo" Then
                txtCodArticolo.Focus()
            ElseIf txtFocusSu.Text = "txtDescrArticolo" Then
                txtDescrArticolo.Focus()
            ElseIf txtFocusSu.Text = "txtBarcode" Then
                txtBarcode.Text = Nothing
                txtBarcode.Focus()
            Else
                txtCodArticolo.Focus()
            End If

        End If

    End Sub
    ''' <summary>
    ''' Adds a line typed in the description box. It requires the supplier check and a non-empty
    ''' description. It then passes the warehouse from cmbMagazzino, the quantity from txtQta and
    ''' the article ID from txtIDArticolo to VerificaTipologiaArt. Afterwards it clears the
    ''' description and resets the quantity to 1 for the next entry.
    ''' </summary>
    Public Sub AggiungiDoc()
        If VerificaInserimentoFornitore() = True Then
            If Len2(txtDescrArticolo.Text) = 0 Then
                MessageBoxAutoClose.Show("Inserire la descrizione!", "attenzione")
                txtDescrArticolo.Focus()
                Exit Sub
            End If

            Dim intIDMag As Integer = cmbMagazzino.SelectedValue
            Dim valQtà As Single = DbDecimal(txtQta.Text)
            intIDArticolo = DbInteger(txtIDArticolo.Text)

            VerificaTipologiaArt(intIDArticolo, intIDMag, valQtà)
            txtDescrArticolo.Text = Nothing
            txtQta.Text = "1"
            txtDescrArticolo.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Writes a supplier purchase price back to the article. It does so only for a nonzero article,
    ''' with opzAggPrzForn checked and a supplier selected; otherwise both tables are left
    ''' untouched. The gross price comes from CalcoloIVA with the article's VAT code. Net and gross
    ''' are stored per article and supplier, and ARTICOLI_PROD then gets the net price, the VAT code
    ''' and the product data passed in.
    ''' </summary>
    Public Sub AggiornaPrzListinoCostruttore(ByVal intIDArt As Integer, ByVal przAcqForn As Decimal, ByVal strCodArticolo As String, ByVal strDescrizioneProd As String, ByVal intIDCategoriaProd As Integer, ByVal intIDTipologia As Integer)
        If intIDArt = 0 Then Exit Sub
        If opzAggPrzForn.Checked = False Then Exit Sub
        If Len2(txtIDFornitore.Text) = 0 Then Exit Sub
        Dim intIDCliFor As Integer = DbInteger(txtIDFornitore.Text)
        Dim intIDCodIVA As Integer = SQL_IDCodIvaArt(intIDArt, Nothing)
        Dim przAcq_IVA As Decimal = Modulo_IvaPredefinita.CalcoloIVA(przAcqForn, intIDCodIVA)
        SQL_AggPrezzoListinoCostruttore(intIDArt, intIDCliFor, przAcqForn, przAcq_IVA)

        ModSQL_TabArticoli_Prod.SQL_AggiornaPrezzoInARTICOLI_PROD(intIDArt, przAcqForn, intIDCodIVA, strCodArticolo, strDescrizioneProd, intIDCategoriaProd, intIDTipologia)
    End Sub

    ''' <summary>
    ''' Adds a quantity to the grid. If a row with the same article and warehouse exists, the
    ''' quantity is merged into it; otherwise a new row is inserted. RilevaNumRigaArtIns returns 0
    ''' when nothing matches, so the values below are read from row 0, and the article/warehouse
    ''' comparison decides between merging and inserting.
    ''' </summary>
    Public Sub VerificaArticoloInDatagrid(ByVal intIDArt As Integer, ByVal qtaDaInserire As Single, ByVal intIDMag As Integer)
        ' When the selezionaArt option chkInsValoriInCella is on, the quick-entry values stored on
        ' the article replace the row's quantity, prices and discounts.
        Dim insValoreInRiga As Boolean = _VisStatoCheckBox("chkInsValoriInCella", "selezionaArt")

        Dim qta As Decimal
        Dim intNumRiga As Integer = 0
        Dim mioArticolo As Integer = 0
        Dim intIDTipoArt As Integer
        Dim magArticolo As Integer = 0
        Dim przAcqArt As Decimal
        Dim przIvatoArt As Decimal
        Dim sc1Art As Decimal
        Dim sc2Art As Decimal
        Dim sc3Art As Decimal

        intIDTipoArt = DbInteger(SQL_RicavaIDTipologiaArticolo(intIDArt))
        intNumRiga = RilevaNumRigaArtIns(intIDArt, intIDMag)
        ' The row's current prices and discounts are captured first. When the article has no
        ' stored quick-entry values, the rewrite below then puts the same values back.
        mioArticolo = dgDettagli(nCol_IDarticolo, intNumRiga).Value
        magArticolo = dgDettagli("colIDMagazzino", intNumRiga).Value
        przAcqArt = dgDettagli(nCol_PrzUnit4dec, intNumRiga).Value
        przIvatoArt = dgDettagli(ncol_PrzIvaIncl, intNumRiga).Value
        sc1Art = dgDettagli(nCol_Sconto1, intNumRiga).Value
        sc2Art = dgDettagli(nCol_Sconto2, intNumRiga).Value
        sc3Art = dgDettagli(nCol_Sconto3, intNumRiga).Value

        ' Example: the row holds 2, the new quantity is 3, so the row becomes 5. The stock-load
        ' flag is reset from opzMovimentaMagazzino on every merge, not only when the row is
        ' created.
        If intIDArt = mioArticolo And intIDMag = magArticolo Then
            qta = dgDettagli(nCol_Quantità, intNumRiga).Value
            qta = Convert.ToSingle(qta) + qtaDaInserire

            dgDettagli(nCol_Quantità, intNumRiga).Value = qta

            If opzMovimentaMagazzino.Checked = True Then
                dgDettagli(nCol_CaricaMagazzino, intNumRiga).Value = True
            Else
                dgDettagli(nCol_CaricaMagazzino, intNumRiga).Value = False
            End If

            'Aggiornamento con Inserimento rapido in Cella
            Dim sqlArticolo As String = "SELECT " & Col_InsQtà & ", " & Col_InsPrzImp & ", " & Col_InsPrzIvato &
                                                ", " & Col_InsSc1 & ", " & Col_InsSc2 & ", " & Col_InsSc3 &
                                                String.Format(" FROM ARTICOLI WHERE IDArticolo = {0}", intIDArt)

            ' CloseConnection makes closing the reader also close the connection that was opened
            ' for this query.
            Dim dtrArticolo As SqlDataReader = cl._command_for_SqlDataReader(sqlArticolo).ExecuteReader(CommandBehavior.CloseConnection)

            While dtrArticolo.Read
                ' Each stored value that is not null or zero overrides the local value. Nothing
                ' for a Decimal is 0, so DBNull and a stored zero both keep the row value.
                ' Example: a stored quick quantity of 10 turns the merged 5 into 10; it replaces
                ' the sum rather than adding to it.
                If insValoreInRiga = True Then
                    Dim valInsQta As Decimal = If(dtrArticolo(Col_InsQtà) Is DBNull.Value, Nothing, dtrArticolo(Col_InsQtà))
                    If valInsQta <> Nothing Then qta = valInsQta
                    '-----------------------------------------------------------------------------------------
                    Dim valInsPrzAcq As Decimal = If(dtrArticolo(Col_InsPrzImp) Is DBNull.Value, Nothing, dtrArticolo(Col_InsPrzImp))
                    If valInsPrzAcq <> 0 Then przAcqArt = valInsPrzAcq
                    '-----------------------------------------------------------------------------------------
                    Dim valInsPrzIvato As Decimal = If(dtrArticolo(Col_InsPrzIvato) Is DBNull.Value, Nothing, dtrArticolo(Col_InsPrzIvato))
                    If valInsPrzIvato <> Nothing Then przIvatoArt = valInsPrzIvato
                    '-----------------------------------------------------------------------------------------
                    Dim valInsSc1 As Decimal = If(dtrArticolo(Col_InsSc1) Is DBNull.Value, Nothing, dtrArticolo(Col_InsSc1))
                    If valInsSc1 <> Nothing Then sc1Art = valInsSc1
                    '-----------------------------------------------------------------------------------------
                    Dim valInsSc2 As Decimal = If(dtrArticolo(Col_InsSc2) Is DBNull.Value, Nothing, dtrArticolo(Col_InsSc2))
                    If valInsSc2 <> Nothing Then sc2Art = valInsSc2
                    '-----------------------------------------------------------------------------------------
                    Dim valInsSc3 As Decimal = If(dtrArticolo(Col_InsSc3) Is DBNull.Value, Nothing, dtrArticolo(Col_InsSc3))
                    If valInsSc3 <> Nothing Then sc3Art = valInsSc3
                    '-----------------------------------------------------------------------------------------
                End If
                ' The row is rewritten from the locals whether the option is on or not. The net
                ' price goes into both the 4-decimal unit price column and the VAT-excluded price
                ' column.
                dgDettagli(nCol_Quantità, intNumRiga).Value = Convert.ToString(qta)
                dgDettagli(nCol_PrzUnit4dec, intNumRiga).Value = przAcqArt
                dgDettagli(ncol_PrzIvaEscl, intNumRiga).Value = przAcqArt
                dgDettagli(ncol_PrzIvaIncl, intNumRiga).Value = przIvatoArt
                dgDettagli(nCol_Sconto1, intNumRiga).Value = sc1Art
                dgDettagli(nCol_Sconto2, intNumRiga).Value = sc2Art
                dgDettagli(nCol_Sconto3, intNumRiga).Value = sc3Art
            End While
            dtrArticolo.Close()

            ' CalcoliInDettagli recomputes the row from the updated cells before the row is
            ' selected.
            CalcoliInDettagli(intNumRiga)
            SelezionaRigaInserita(intNumRiga)
        Else
            ' No matching row: a new one is created with only quantity, warehouse and article;
            ' every other argument is left empty.
            InserisciArticoloInRiga(qtaDaInserire, intIDMag, intIDArt, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Scans every row and keeps the last one whose article and warehouse both match. It returns 0
    ''' when none match, which is the same value as a match on the first row, so callers compare the
    ''' row again themselves.
    ''' </summary>
    Public Function RilevaNumRigaArtIns(ByVal intArt As Integer, ByVal intIDMag As Integer)
        Dim intNumRiga As Integer = Nothing

        For rg = 0 To dgDettagli.RowCount - 1
            Dim mioArticolo As Integer = Convert.ToInt32(dgDettagli(nCol_IDarticolo, rg).Value)
            Dim magArticolo As Integer = Convert.ToInt32(dgDettagli("colIDMagazzino", rg).Value)

            If intArt = mioArticolo And intIDMag = magArticolo Then
                intNumRiga = rg
            End If
        Next

        Return intNumRiga
    End Function

    ''' <summary>
    ''' Same scan, but the serial or lot number must also match. VB string equality treats Nothing
    ''' and an empty string as equal, so an empty cell matches an empty serial.
    ''' </summary>
    Public Function RilevaNumRigaArtSerialeLottoIns(ByVal intArt As Integer, ByVal intIDMag As Integer, ByVal strnumSerialeLotto As String)
        Dim intNumRiga As Integer = Nothing

        For rg = 0 To dgDettagli.RowCount - 1
            Dim mioArticolo As Integer = Convert.ToInt32(dgDettagli(nCol_IDarticolo, rg).Value)
            Dim magArticolo As Integer = Convert.ToInt32(dgDettagli("colIDMagazzino", rg).Value)
            Dim numSeriale As String = dgDettagli(nCol_SerialeLotto, rg).Value

            If intArt = mioArticolo And intIDMag = magArticolo And strnumSerialeLotto = numSeriale Then
                intNumRiga = rg
            End If
        Next

        Return intNumRiga
    End Function

    ''' <summary>
    ''' Rebuilds dgDocInclusi from DSTabDocGenerati for this document. It clears the grid first, so
    ''' repeated calls do not duplicate rows. The columns are fixed by position: 0 a zero flag, 1–2
    ''' the included document's ID and type, 3 the name, 4 the description, 5 the number, 6 the
    ''' date, 7 the party ID, 8–9 this document's ID and type, 10 the net amount to pay.
    ''' </summary>
    Public Sub FiltraDocInclusi(ByVal intIDDoc As Integer, ByVal intTipoDoc As Integer)
        dgDocInclusi.Rows.Clear()
        Dim mioOrdClienteDaFattura As Integer = 0
        Dim DescrTipoIncluso As String

        Dim strNumerazioneIncluso As String
        Dim strDataDocIncluso As String
        Dim strRagSocNominativo As String
        Dim intIDDocIncluso As Integer
        Dim intIDTipoDocIncluso As Integer
        Dim intIDAnagraficaInclusa As Integer
        Dim mioNettoAPagare As Decimal

        Dim dst_DocInlcuso As DataSet = DSTabDocGenerati(intIDDoc, intTipoDoc)
        For intRig = 0 To (dst_DocInlcuso.Tables(0).Rows.Count - 1)
            ' Reset on every pass, so column 0 is always written as 0 by this method.
            mioOrdClienteDaFattura = 0
            DescrTipoIncluso = dst_DocInlcuso.Tables(0).Rows(intRig).Item("DescrizioneDoc")
            strNumerazioneIncluso = dst_DocInlcuso.Tables(0).Rows(intRig).Item("Numerazione")
            strDataDocIncluso = dst_DocInlcuso.Tables(0).Rows(intRig).Item("DataDocumento")
            intIDDocIncluso = dst_DocInlcuso.Tables(0).Rows(intRig).Item("IDDocIncluso")
            intIDTipoDocIncluso = dst_DocInlcuso.Tables(0).Rows(intRig).Item("IDTipoDocIncluso")
            strRagSocNominativo = dst_DocInlcuso.Tables(0).Rows(intRig).Item("RagSociale_Nominativo")
            intIDAnagraficaInclusa = dst_DocInlcuso.Tables(0).Rows(intRig).Item("IDAnagrafica")
            mioNettoAPagare = dst_DocInlcuso.Tables(0).Rows(intRig).Item("NettoAPagare")

            Dim miaRiga As Integer = 0
            miaRiga = dgDocInclusi.RowCount()
            dgDocInclusi.Rows.Add()

            dgDocInclusi.Item(0, miaRiga).Value = mioOrdClienteDaFattura 'Ordine Cliente
            dgDocInclusi.Item(1, miaRiga).Value = intIDDocIncluso
            dgDocInclusi.Item(2, miaRiga).Value = intIDTipoDocIncluso
            dgDocInclusi.Item(3, miaRiga).Value = strRagSocNominativo
            dgDocInclusi.Item(4, miaRiga).Value = DescrTipoIncluso
            dgDocInclusi.Item(5, miaRiga).Value = strNumerazioneIncluso
            dgDocInclusi.Item(6, miaRiga).Value = strDataDocIncluso
            dgDocInclusi.Item(7, miaRiga).Value = intIDAnagraficaInclusa
            dgDocInclusi.Item(8, miaRiga).Value = intIDDoc
            dgDocInclusi.Item(9, miaRiga).Value = intTipoDoc
            dgDocInclusi.Item(10, miaRiga).Value = mioNettoAPagare
            miaRiga = miaRiga + 1
        Next
    End Sub

    ''' <summary>
    ''' Groups detail lines by document and included document, keeping only those that include the
    ''' given document. More than one group means several documents reference it, giving "più
    ''' Documenti". Zero or one group returns the form's strDescrizioneDocumento.
    ''' </summary>
    Public Function ScriviStatoDocINcluso(ByVal intIDDocIncluso As Integer, ByVal intIDTipoDocIncluso As Integer) As String
        'Verifica Stato Doc Incluso
        Dim resultStato As String
        Dim cnnServizio As New SqlConnection(strConnServer())
        Dim sqlServizio As String = "SELECT IDDocumento, IDTipoDocumento, IDDocIncluso, IDTipoDocIncluso " &
                               "FROM  TabDocumenti_Dettaglio GROUP BY IDDocumento, IDTipoDocumento, IDDocIncluso, IDTipoDocIncluso " &
                               "HAVING (IDDocIncluso = '" & intIDDocIncluso & "') AND (IDTipoDocIncluso = '" & intIDTipoDocIncluso & "')"

        Dim dtaServizio As New SqlDataAdapter(sqlServizio, cnnServizio)
        Dim dstServizio As New DataSet
        ' The connection is opened and closed explicitly around Fill rather than left for the
        ' adapter to manage.
        cnnServizio.Open()
        dtaServizio.Fill(dstServizio, "TabDocumenti_Dettaglio")
        cnnServizio.Close()
        If dstServizio.Tables("TabDocumenti_Dettaglio").Rows.Count > 1 Then
            resultStato = "più Documenti"
        Else
            resultStato = strDescrizioneDocumento
        End If
        Return resultStato
    End Function

    ''' <summary>
    ''' Adds a delivered quantity to the included document's lines for one article. With several
    ''' lines for the article, each in turn takes what it still has to receive and the last one
    ''' takes the rest; with no rows nothing changes. Example: 10 ordered, 4 delivered, 3 on this
    ''' note gives QtaConsegnata 7 and QtaDaConsegnare 3.
    ''' Over-delivery gives a negative remainder: 10 ordered and 12 delivered gives -2.
    ''' </summary>
    Public Sub AggiornaDettagliQtaInDocInclusi(ByVal intIDDocIncluso As Integer, ByVal inIDArt As Integer, ByVal valQtaInFattura As Single)
        Dim valQtaConsegnata As Single
        Dim valQta As Single
        Dim strPathSQL As String = " WHERE IDDocumento = '" & intIDDocIncluso & "'" &
                                            " AND IDArticolo = '" & inIDArt & "'"
        Dim mydataset As DataSet = ModSQL_TabDocumentoDettaglio.SQL_DSTabDocumentoDettaglio(strPathSQL, "nPos, IDRiga")
        For prg As Integer = 0 To (mydataset.Tables(0).Rows.Count - 1)
            valQtaConsegnata = mydataset.Tables(0).Rows(prg).Item("QtaConsegnata")
            valQta = mydataset.Tables(0).Rows(prg).Item("Quantità")

            Dim newValQtaConsegnata As Single = valQtaConsegnata + If(prg = mydataset.Tables(0).Rows.Count - 1, valQtaInFattura, Math.Min(valQtaInFattura, Math.Max(valQta - valQtaConsegnata, 0)))
            valQtaInFattura -= newValQtaConsegnata - valQtaConsegnata
            Dim newValQtaDaConsegnare As Single = valQta - newValQtaConsegnata
            Dim strsqlAggValori As String
            ' Each line is updated by its own IDRiga with its own two values.
            strsqlAggValori = "UPDATE TabDocumenti_Dettaglio SET [QtaConsegnata] = @QtaConsegnata " &
                             ",[QtaDaConsegnare] = @QtaDaConsegnare WHERE IDRiga = @IDRiga"
            ' Using disposes the connection even when ExecuteNonQuery throws.
            Using cnnAggValori As New SqlConnection(strConnServer())
                Dim DbAggCommand As New SqlCommand(strsqlAggValori, cnnAggValori)
                DbAggCommand.Parameters.AddWithValue("@QtaConsegnata", newValQtaConsegnata)
                DbAggCommand.Parameters.AddWithValue("@QtaDaConsegnare", newValQtaDaConsegnare)
                DbAggCommand.Parameters.AddWithValue("@IDRiga", mydataset.Tables(0).Rows(prg).Item("IDRiga"))
                cnnAggValori.Open()
                DbAggCommand.ExecuteNonQuery()
                cnnAggValori.Close()

            End Using
        Next
    End Sub

    ''' <summary>
    ''' Each destination field turns yellow on focus and white on leave; the handlers below repeat
    ''' this for each field.
    ''' </summary>
    Private Sub txtRagSoc_D_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRagSoc_D.GotFocus
        YellowColor(txtRagSoc_D)
    End Sub

    Private Sub txtRagSoc_D_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRagSoc_D.LostFocus
        WhiteColor(txtRagSoc_D)
    End Sub

    Private Sub txtIndirizzo_D_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIndirizzo_D.GotFocus
        YellowColor(txtIndirizzo_D)
    End Sub

    Private Sub txtIndirizzo_D_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIndirizzo_D.LostFocus
        WhiteColor(txtIndirizzo_D)
    End Sub

    Private Sub txtCittà_D_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCittà_D.GotFocus
        YellowColor(txtCittà_D)
    End Sub

    Private Sub txtCittà_D_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCittà_D.LostFocus
        WhiteColor(txtCittà_D)
    End Sub

    Private Sub txtProvincia_D_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProvincia_D.GotFocus
        YellowColor(txtProvincia_D)
    End Sub

    Private Sub txtProvincia_D_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProvincia_D.LostFocus
        WhiteColor(txtProvincia_D)
    End Sub

    Private Sub txtCap_D_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCap_D.GotFocus
        YellowColor(txtCap_D)
    End Sub

    Private Sub txtCap_D_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCap_D.LostFocus
        WhiteColor(txtCap_D)
    End Sub

    Private Sub txtPIVA_D_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPIVA_D.GotFocus
        YellowColor(txtPIVA_D)
    End Sub

    Private Sub txtPIVA_D_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPIVA_D.LostFocus
        WhiteColor(txtPIVA_D)
    End Sub

    Private Sub txtCF_D_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCF_D.GotFocus
        YellowColor(txtCF_D)
    End Sub

    Private Sub txtCF_D_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCF_D.LostFocus
        WhiteColor(txtCF_D)
    End Sub

    ''' <summary>
    ''' Picks a city for the destination. When verEsistenzaDB("dbComuni") returns 0, the
    ''' Elenco_ComuniRegistrati dialog is used; otherwise Procedura_su_dbComuni runs. intElementoSel
    ''' is reset to 0 first so that a cancelled dialog can be detected, and the typed text is then
    ''' restored. Errors are reported in a message.
    ''' </summary>
    Private Sub btnComuneD1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnComuneD1.Click
        If verEsistenzaDB("dbComuni") = 0 Then
            Try
                intElementoSel = 0
                Dim strComune As String = Trim(txtCittà_D.Text)
                Elenco_ComuniRegistrati.ShowDialog()

                If intElementoSel = Nothing Or intElementoSel = 0 Then
                    txtCittà_D.Text = strComune
                    Exit Sub
                End If

                Dim dst_Comune As DataSet = DSFiltraDatiComune("", intElementoSel)
                ' City, postal code and province are copied from each row, so with several rows
                ' the last one wins.
                For Rig01 As Integer = 0 To (dst_Comune.Tables(0).Rows.Count - 1)
                    txtCittà_D.Text = dst_Comune.Tables(0).Rows(Rig01).Item("Comune")
                    txtCap_D.Text = dst_Comune.Tables(0).Rows(Rig01).Item("CAP")
                    txtProvincia_D.Text = dst_Comune.Tables(0).Rows(Rig01).Item("Sigla")
                Next

                ' After any successful pick, the nation is set to the description stored for ISO
                ' code IT.
                Dim strNazioneInsediamento As String = Trim(ModSQL_Tab_CodiciISOStati.SQL_DescrizioneInTab_CodiciISOStati("WHERE CodISO = 'IT'"))
                cmbNazione_D.Text = strNazioneInsediamento
            Catch ex As Exception
                MessageBox.Show(ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Call Procedura_su_dbComuni()
        End If
    End Sub
    ''' <summary>
    ''' Alternative city lookup through Class_DbComuni. The table is chosen from the nation text
    ''' with _ClNomeTabella, or GEO_ITALIA when the nation is blank. An empty table name shows a
    ''' message and fills nothing. ToString turns null cells into empty text.
    ''' </summary>
    Public Sub Procedura_su_dbComuni()
        Dim cl As New Class_DbComuni
        Try
            intElementoSel = 0
            Dim strComune As String = Trim(txtCittà_D.Text)
            FiltraElencoComuni2(Me, strComune, True)
            If intElementoSel = Nothing Or intElementoSel = 0 Then
                txtCittà_D.Text = strComune
                Exit Sub
            End If

            Dim NomeTab As String
            If Len2(Trim(cmbNazione_D.Text)) <> 0 Then
                NomeTab = cl._ClNomeTabella(Trim(cmbNazione_D.Text))
            Else
                NomeTab = "GEO_ITALIA"
            End If

            If NomeTab = "" Then
                MessageBoxAutoClose.Show("Non sono presenti comuni per la Nazione indicata!", "attenzione")
                Exit Sub
            End If

            Dim dst_Comune As DataSet = cl.DSFiltraDatiComune("", intElementoSel, NomeTab)
            For Rig01 As Integer = 0 To (dst_Comune.Tables(0).Rows.Count - 1)
                txtCittà_D.Text = dst_Comune.Tables(0).Rows(Rig01).Item("Comune").ToString
                txtCap_D.Text = dst_Comune.Tables(0).Rows(Rig01).Item("CAP").ToString
                txtProvincia_D.Text = dst_Comune.Tables(0).Rows(Rig01).Item("SiglaProvincia").ToString
                ' The nation is set from the town's own Nazione code.
                cmbNazione_D.Text = Trim(ModSQL_Tab_CodiciISOStati.SQL_DescrizioneInTab_CodiciISOStati("WHERE CodISO = '" & Apici(dst_Comune.Tables(0).Rows(Rig01).Item("Nazione").ToString) & "'"))
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the Elenco_ComuniRegistrati2 search modally, owned by frm. It passes the table for the
    ''' current nation, the destination flag and any search text. The chosen ID comes back through
    ''' the shared intElementoSel that the callers read.
    ''' </summary>
    Public Sub FiltraElencoComuni2(ByVal frm As Form, ByVal strCOmune As String, ByVal _bitSkDestinatario As Boolean)
        Dim cl As New Class_DbComuni
        Dim strNAzioneInsediamento As String = Trim(cmbNazione_D.Text)
        Dim cmbNomeTab As String = cl._ClNomeTabella(strNAzioneInsediamento)

        Dim frmRicerca As New Elenco_ComuniRegistrati2
        frmRicerca.Owner = frm
        frmRicerca._bitSkDestinatario = _bitSkDestinatario
        frmRicerca.Text = My.Application.Info.Title & " - Elenco Comuni Registrati"
        If Len2(strCOmune) <> 0 Then
            frmRicerca.strCOmune = strCOmune
        End If
        frmRicerca._NomeTab = cmbNomeTab
        frmRicerca.ShowDialog()
        frmRicerca.txtCercaComune.Focus()
        frmRicerca.Dispose()
    End Sub

    ''' <summary>
    ''' visStati leaves the chosen state in intElementoSel. A cancel restores the typed nation;
    ''' otherwise the ID is turned into its description by IDStato.
    ''' </summary>
    Private Sub btnNazioneD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNazioneD.Click
        Try
            intElementoSel = 0
            Dim STRStato As String = Trim(cmbNazione_D.Text)

            visStati()

            If intElementoSel = Nothing Or intElementoSel = 0 Then
                cmbNazione_D.Text = STRStato
                Exit Sub
            End If

            Dim strNazioneInsediamento As String = Trim(ModSQL_Tab_CodiciISOStati.SQL_DescrizioneInTab_CodiciISOStati(
                                                        "WHERE IDStato = '" & intElementoSel & "'"))
            cmbNazione_D.Text = strNazioneInsediamento
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' GeneraCodFiscale leaves its result in Risposta. An empty tax-code box takes the result
    ''' directly; a filled box is overwritten only after the user confirms.
    ''' </summary>
    Private Sub LinkRicavaCF_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkRicavaCF.LinkClicked
        AperturaForm.GeneraCodFiscale(Me, Nothing, Nothing, Nothing, Nothing)

        If Risposta <> Nothing Then
            If Len2(txtCF_D.Text) = 0 Then
                txtCF_D.Text = Risposta
            Else
                Dim eseguiUpdate As DialogResult = MessageBox.Show(
                "Aggiornare il codice fiscale presente?", "",
                MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)

                If eseguiUpdate = DialogResult.Yes Then
                    txtCF_D.Text = Risposta
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Gate shared by the entry paths; it shows a message and returns False when a condition fails.
    ''' Type 17 needs only a party ID, and its message asks for a customer. Other types also need
    ''' the supplier's delivery-note number, with focus sent to that box. In both cases an ID of "0"
    ''' counts as no selection.
    ''' </summary>
    Public Function VerificaInserimentoFornitore() As Boolean
        Dim result As Boolean

        If intTipoDocumento = 17 Then
            If Len2(txtIDFornitore.Text) = 0 Or txtIDFornitore.Text = "0" Then
                MessageBoxAutoClose.Show("Selezionare un Cliente dall'Archivio!", "attenzione")
                result = False
            Else
                result = True
            End If
        Else
            If Len2(txtIDFornitore.Text) = 0 Or txtIDFornitore.Text = "0" Then
                MessageBoxAutoClose.Show("Selezionare un Fornitore dall'Archivio!", "attenzione")
                result = False
            ElseIf Len2(txtNumDDT.Text) = 0 Or txtNumDDT.Text = Nothing Then
                MessageBoxAutoClose.Show("Inserire numero DDT fornitore!", "attenzione")
                txtNumDDT.Focus()
                result = False
            Else
                result = True
            End If
        End If

        Return result
    End Function

    ''' <summary>
    ''' Opens the list of documents that can be included for this supplier, passing this document
    ''' type and the value 4.
    ''' </summary>
    Private Sub MnuOrdineAlFornitore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuOrdineAlFornitore.Click
        If VerificaInserimentoFornitore() = False Then Exit Sub
        AperturaForm.ApriElencoDocDaIncludere(Me, CInt(txtIDFornitore.Text), intTipoDocumento, 4)
    End Sub

End Class
