Partial Public Class Form_Articoli
    Inherits Form

    ' funzione Calcolo Articoli con Qta Negativa e con eliminazione delle rimanenze
    Public Function Calc_ValTotQtaDaOrdinare() As Single
        ' Adds up, over every component row of dgElementiArtAss, how much is missing to build the
        ' number of units in txtQtaDaProdurre. The result starts at 0 through the implicit
        ' function variable. Only positive shortfalls are added, so surplus stock on one component
        ' never offsets a shortage on another.
        Dim contaArticoliMancanti, index As Integer
        index = 0

        Dim intArtMancante, intQtaDaProdurre As Integer '2244
        Dim intQtaDaOrdinare, intQtaDisp As Single
        Dim SiglArtMancante As String

        ' An empty production quantity counts as 0, so every row needs 0 and the function returns
        ' 0. Non-numeric text makes CType throw here.
        If Len2(txtQtaDaProdurre.Text) = 0 Then
            intQtaDaProdurre = 0
        Else
            intQtaDaProdurre = CType(txtQtaDaProdurre.Text, Integer)
        End If

        Do While index <> dgElementiArtAss.RowCount
            ' A component ID of 0 marks a row that is not counted, even when it shows a shortage.
            intArtMancante = F_ValCella(dgElementiArtAss, "IDArtProd", index)
            ' Quantità is the amount of this component used by one assembled unit. Empty cells
            ' count as 0.
            If Len2(F_ValCella(dgElementiArtAss, "Quantità", index)) = 0 Then
                intQtaDaOrdinare = 0
            Else
                intQtaDaOrdinare = Convert.ToSingle(F_ValCella(dgElementiArtAss, "Quantità", index))
            End If
            ' Example: 2 per unit times 5 units to produce gives a need of 10.
            intQtaDaOrdinare = intQtaDaOrdinare * intQtaDaProdurre

            ' QtaDisponibile is the stock on hand for the component. Empty cells count as 0, so
            ' the whole need becomes a shortfall.
            If Len2(F_ValCella(dgElementiArtAss, "QtaDisponibile", index)) = 0 Then
                intQtaDisp = 0
            Else
                intQtaDisp = Convert.ToSingle(F_ValCella(dgElementiArtAss, "QtaDisponibile", index))
            End If

            ' With a need of 10 and 7 available, the shortfall is 3 and 3 is added to the running
            ' total. With 12 available nothing is added.
            If intArtMancante <> 0 AndAlso intQtaDisp < intQtaDaOrdinare Then
                Dim intQtaMancante As Single

                intQtaMancante = intQtaDaOrdinare - intQtaDisp

                Calc_ValTotQtaDaOrdinare = Calc_ValTotQtaDaOrdinare + intQtaMancante

            End If
            index = index + 1
        Loop

        Return Calc_ValTotQtaDaOrdinare
    End Function


    Private Sub btnMovimSerialiLotti_Click(sender As Object, e As EventArgs) Handles btnMovimSerialiLotti.Click
        ' Without a loaded article there is nothing to show, so the dialog never opens.
        If Len2(txtIDArticolo.Text) = 0 Then Exit Sub

        Dim Idartic As Integer
        Idartic = CInt(txtIDArticolo.Text)

        Dim visVSerialiComp As New FormInsLottiSerialiArtAssembl
        With visVSerialiComp
            .Text = "Componenti con seriali dell'articolo: " & txtDescrizione.Text
            ' The dialog is given the form-level intIDArticolo, not the value just parsed into
            ' Idartic.
            .idassemblato = intIDArticolo
            .txtIDArticolo.Text = intIDArticolo
        End With
        ' The dialog is initialised and filtered before ShowDialog, so it opens already showing
        ' this article's records.
        visVSerialiComp.inizializza(True)
        visVSerialiComp.FiltraRecord(False)
        visVSerialiComp.ShowDialog()
        Exit Sub
    End Sub

    Private Sub txtPeso_GotFocus(sender As Object, e As EventArgs) Handles txtPeso.GotFocus
        ' The yellow focus highlight and the white reset in LostFocus are paired for each input
        ' control.
        YellowColor(txtPeso)
    End Sub

    Private Sub txtPeso_LostFocus(sender As Object, e As EventArgs) Handles txtPeso.LostFocus
        WhiteColor(txtPeso)
    End Sub

    Private Sub txtPeso_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPeso.KeyPress
        ' Works on the numeric character code so digits can be tested by range. 48 to 57 are the
        ' digits 0 to 9.
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        ' Below the digit range, only code 24, backspace (8), dot and comma get through. Every
        ' other code becomes 0.
        If KeyAscii < 48 And KeyAscii <> 24 And KeyAscii <> 8 And e.KeyChar <> "." And e.KeyChar <> "," Then
            KeyAscii = 0
        ElseIf KeyAscii > 57 Then
            KeyAscii = 0
        End If
        ' A dot is turned into a comma, so typing 12.5 gives 12,5 in the box.
        If e.KeyChar = "." Then KeyAscii = CShort(Asc(","))
        ' The value cannot start with a decimal separator.
        If txtPeso.TextLength = 0 And KeyAscii = CShort(Asc(",")) Then
            KeyAscii = 0
        End If
        ' A second comma is refused once one is already in the text. A comma can never be at index
        ' 0 because of the check above.
        If KeyAscii = CShort(Asc(",")) And txtPeso.Text.IndexOf(",") > 0 Then KeyAscii = 0
        ' The possibly rewritten code replaces the typed character. A code of 0 replaces whatever
        ' was typed.
        e.KeyChar = Chr(KeyAscii)
    End Sub

    Private Sub cmbUmPeso_GotFocus(sender As Object, e As EventArgs) Handles cmbUmPeso.GotFocus
        YellowColor(cmbUmPeso)
    End Sub

    Private Sub cmbUmPeso_LostFocus(sender As Object, e As EventArgs) Handles cmbUmPeso.LostFocus
        WhiteColor(cmbUmPeso)
    End Sub


    Private Sub cmbTipoDiTaglia_GotFocus(sender As Object, e As EventArgs) Handles cmbTipoDiTaglia.GotFocus
        YellowColor(cmbTipoDiTaglia)
    End Sub

    Private Sub cmbTipoDiTaglia_LostFocus(sender As Object, e As EventArgs) Handles cmbTipoDiTaglia.LostFocus
        WhiteColor(cmbTipoDiTaglia)
    End Sub


    ' *********************************************************
    ' carica taglie e colori e Variante
    ' *********************************************************
    Sub PopolaDgTaglieEColori(ByVal intIDart As Integer, ByVal intIDTaglie As Integer)
        ' The grid is rebuilt only when the size/colour module flag is 1. Otherwise it is left
        ' untouched.
        If ModuloTaglieEColori = 1 Then
            ' Columns are cleared before the movement check, so an article or size type with no
            ' movements ends up with an empty grid.
            dgTaglieEColori.Columns.Clear()

            ' verifica che esiste una variante con la relativa taglia.
            If cl._sqlScalar_int("SELECT COUNT(*) AS ContaRighe FROM MovimentazioneArticoli WHERE (IDArticolo = '" & intIDart & "') AND (IDTaglia = '" & intIDTaglie & "')") = 0 Then
                ' Leaves when MovimentazioneArticoli has no row for this article and size type.
                Exit Sub
            End If
            dgTaglieEColori.DefaultCellStyle.SelectionBackColor = Color.Yellow
            dgTaglieEColori.DefaultCellStyle.SelectionForeColor = Color.Blue
            dgTaglieEColori.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
            dgTaglieEColori.MultiSelect = False
            dgTaglieEColori.DefaultCellStyle.Font = New Font(dgTaglieEColori.Font, FontStyle.Bold)
            dgTaglieEColori.RowHeadersVisible = False

            ' Colours are loaded first because they create columns 0 and 1 and one row per colour.
            ' The size columns are then added to the right of them.
            PopolaCol_Colori(intIDart)
            PopolaCol_Taglie(intIDTaglie, intIDart)
            dgTaglieEColori.Refresh()
        End If
    End Sub

    Sub PopolaCol_Colori_old(ByVal intIDArt As Integer)
        ' Column 0 holds the colour description, which FnumRiga matches. Column 1 holds the hidden
        ' colour ID.
        Call aggiungiColonna("_Colore", 150, "Descrizione Colore", Color.Navy, Color.LightYellow, "Colore", True)
        Call aggiungiColonna("_IDColore", 100, "IDColore", Color.Navy, Color.LightYellow, "IDColore", False)

        Dim StrIDColore As String, linea As Integer = 0
        Dim intIDColore As Integer
        Dim DsColore As DataSet

        DsColore = Mod_GestBarcodeEVarianti.SQL_DSMovColori(intIDArt, Nothing)
        For index As Integer = 0 To DsColore.Tables(0).Rows.Count - 1
            ' Here a row is still added for a null colour, with empty description and ID 0.
            ' PopolaCol_Colori skips such rows instead.
            If DsColore.Tables(0).Rows(index).Item("IDColore") Is DBNull.Value Then
                intIDColore = Nothing
                StrIDColore = Nothing
            Else
                intIDColore = CInt(DsColore.Tables(0).Rows(index).Item("IDColore"))
                StrIDColore = DsColore.Tables(0).Rows(index).Item("Colore").ToString
            End If
            linea = dgTaglieEColori.RowCount
            Me.dgTaglieEColori.Rows.Add()
            dgTaglieEColori.Item(0, linea).Value = StrIDColore
            dgTaglieEColori.Item(1, linea).Value = intIDColore
        Next
    End Sub

    ''' <summary>
    ''' Builds the two leading colour columns and one grid row per non-null colour returned for the
    ''' article. Row order follows the dataset order.
    ''' </summary>
    Sub PopolaCol_Colori(ByVal intIDArt As Integer)
        Call aggiungiColonna("_Colore", 150, "Descrizione Colore", Color.Navy, Color.LightYellow, "Colore", True)
        Call aggiungiColonna("_IDColore", 100, "IDColore", Color.Navy, Color.LightYellow, "IDColore", False)

        Dim StrIDColore As String, linea As Integer = 0
        Dim intIDColore As Integer
        Dim DsColore As DataSet

        DsColore = Mod_GestBarcodeEVarianti.SQL_DSMovColori(intIDArt, Nothing)
        For index As Integer = 0 To DsColore.Tables(0).Rows.Count - 1
            ' Colours with a null ID get no row, so no stock can be placed against them later.
            If DsColore.Tables(0).Rows(index).Item("IDColore") Is DBNull.Value Then
                intIDColore = Nothing
                StrIDColore = Nothing
            Else

                intIDColore = CInt(DsColore.Tables(0).Rows(index).Item("IDColore"))
                StrIDColore = DsColore.Tables(0).Rows(index).Item("Colore").ToString


                ' The next row index is read before Rows.Add, so it points at the row being added.
                linea = dgTaglieEColori.RowCount
                Me.dgTaglieEColori.Rows.Add()
                dgTaglieEColori.Item(0, linea).Value = StrIDColore
                dgTaglieEColori.Item(1, linea).Value = intIDColore

            End If
        Next
    End Sub

    ' *********************************************************
    ' inserisci le taglie nella datagrid
    ' *********************************************************
    Sub PopolaCol_Taglie(ByVal intIDTaglia As Integer, ByVal intIDArt As Integer)
        ' Adds one column per size name of the chosen size type, then a total column. It fills
        ' each size/colour cell with its stock and the per-colour totals, and writes the load,
        ' unload and stock sums to the three labels.
        Dim DsTaglie As DataSet
        '(STRINGA STR_SQL_DSTabTaglie) NON PERMETTE INSERIMENTI di Parametri.
        DsTaglie = MosSQL_tabelle.SQL_DSTabTaglie("WHERE IDTaglia ='" & intIDTaglia & "'", Nothing)
        ' Stores the size type ID on the form as a side effect of filling the grid.
        txtIDTaglia.Text = intIDTaglia
        Dim StrNomeColonnaTaglia, StrColor, StrTaglia As String

        If DsTaglie.Tables("TabTaglie").Rows.Count <> 0 Then

            For Each dr As DataColumn In DsTaglie.Tables("TabTaglie").Columns
                ' The first two columns of the size table are skipped. The rest hold the size
                ' names of the first row, which become column names.
                If dr.Ordinal > 1 Then
                    If DsTaglie.Tables(0).Rows(0)(dr.ColumnName).ToString Is DBNull.Value Then Continue For
                    ' Blank size slots make no column, so only the sizes in use appear.
                    If Len2(DsTaglie.Tables(0).Rows(0)(dr.ColumnName).ToString) = 0 Then
                        Continue For
                    Else
                        StrNomeColonnaTaglia = DsTaglie.Tables(0).Rows(0)(dr.ColumnName).ToString

                        Call aggiungiColonna(StrNomeColonnaTaglia, 40, StrNomeColonnaTaglia, Color.DarkRed, Color.LightGray, Nothing, True)

                    End If
                End If
            Next

            ' The Giacenza total column is added after all the size columns, so it is always the
            ' last one.
            Call aggiungiColonna("Giacenza", 90, " Tot. Giacenza", Color.DarkRed, Color.LightYellow, Nothing, True)

            Dim DsTaglieTE As DataSet
            DsTaglieTE = Mod_GestBarcodeEVarianti.SQL_DSMovTaglie(intIDArt, Nothing)

            Dim numcol, numRow As Integer


            Dim QtaAcq, QtaVen, QtaInMag, TotQtaAcq, TotQtaVen, TotQtaInMag As Single
            TotQtaAcq = 0
            TotQtaVen = 0
            TotQtaInMag = 0

            ' Each movement row holds a size, a colour and its stock. Its cell is found by colour
            ' row and size column.
            For index As Integer = 0 To DsTaglieTE.Tables(0).Rows.Count - 1
                StrTaglia = DsTaglieTE.Tables(0).Rows(index).Item("Taglia").ToString
                StrColor = DsTaglieTE.Tables(0).Rows(index).Item("Colore").ToString
                If IsDBNull(DsTaglieTE.Tables(0).Rows(index).Item("Giacenza")) = False Then
                    QtaInMag = DsTaglieTE.Tables(0).Rows(index).Item("Giacenza")
                Else
                    QtaInMag = 0
                End If
                ' FnumRiga returns 0 when the colour is not found, so the row is checked against
                ' the colour before any cell is written.
                numRow = FnumRiga(dgTaglieEColori, StrColor)
                numcol = FnumCol(dgTaglieEColori, StrTaglia)

                ' carica la giacenza:
                If numRow < dgTaglieEColori.RowCount AndAlso CStr(dgTaglieEColori.Item(0, numRow).Value) = StrColor Then
                    dgTaglieEColori.Item(numcol, numRow).Value = QtaInMag
                    dgTaglieEColori.Item(numcol, numRow).Style.BackColor = Color.LightYellow
                End If


                ' Null Carico and Scarico values count as 0, like Giacenza.
                QtaAcq = If(IsDBNull(DsTaglieTE.Tables(0).Rows(index).Item("Carico")), 0, CSng(DsTaglieTE.Tables(0).Rows(index).Item("Carico")))
                QtaVen = If(IsDBNull(DsTaglieTE.Tables(0).Rows(index).Item("Scarico")), 0, CSng(DsTaglieTE.Tables(0).Rows(index).Item("Scarico")))

                TotQtaAcq = TotQtaAcq + QtaAcq
                TotQtaVen = TotQtaVen + QtaVen
                ' Totals cover every movement row, including those whose colour has no grid
                ' row.
                TotQtaInMag = TotQtaInMag + QtaInMag
            Next
            ' The totals are shown with no decimal digits.
            lblTotQtaAcq_TC.Text = FormatNumber(TotQtaAcq, 0)
            lblTotQtaVen_TC.Text = FormatNumber(TotQtaVen, 0)
            lblTotQtaInMag_TC.Text = FormatNumber(TotQtaInMag, 0)

            Dim DsColori As DataSet
            DsColori = Mod_GestBarcodeEVarianti.SQL_DSMovColori(intIDArt, Nothing)

            ' Colours are read again to fill the last column with each colour's overall stock.
            For index As Integer = 0 To DsColori.Tables(0).Rows.Count - 1
                StrColor = DsColori.Tables(0).Rows(index).Item("Colore").ToString
                Dim valNumQtaColore As Single = If(IsDBNull(DsColori.Tables(0).Rows(index).Item("Giacenza")), 0, CSng(DsColori.Tables(0).Rows(index).Item("Giacenza")))

                numRow = FnumRiga(dgTaglieEColori, StrColor)
                numcol = FnumCol(dgTaglieEColori, "Giacenza")

                ' carica la giacenza nella colonna totale
                If numRow < dgTaglieEColori.RowCount AndAlso CStr(dgTaglieEColori.Item(0, numRow).Value) = StrColor Then
                    dgTaglieEColori.Item(numcol, numRow).Value = valNumQtaColore
                End If
            Next

        End If
    End Sub

    ' *********************************************************
    ' funzione Righe per tipologia di taglia
    ' *********************************************************
    Function FnumRiga(ByVal dg As DataGridView, ByVal valoreCella As String) As Integer
        ' Scans column 0 from the top and returns the first row whose text equals valoreCella.
        ' Example: with rows Rosso and Blu, searching Blu gives 1 and searching Verde gives 0, the
        ' default value of the function. Any exception is swallowed and the result so far is
        ' returned.
        Dim Linea As Integer
        Try
            Do While Linea <> dg.RowCount
                If CStr(dg.Item(0, Linea).Value) = valoreCella Then
                    FnumRiga = Linea
                    Exit Do
                End If
                Linea = Linea + 1
            Loop
        Catch ex As Exception

        End Try
    End Function

    ' *********************************************************
    ' aggiunge una colonna alla datagrid dgTaglieEColori
    ' *********************************************************
    Sub aggiungiColonna(ByVal StrNomeColonna As String, ByVal intWidth As Integer, ByVal strIntestazioneCol As String, ByVal coloreTEsto As Color, ByVal coloreCella As Color, ByVal _DataPropertyNAme As String, ByVal bitVisibile As Boolean)
        ' Creates a bold, centred text column with the given name, header, width, colours, data
        ' property and visibility, and appends it to dgTaglieEColori. Columns therefore appear in
        ' the order of the calls.
        Dim dgviewTextColumn As New DataGridViewTextBoxColumn
        Dim txtInComodo As DataGridViewTextBoxColumn

        dgviewTextColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        ' The column is added to the grid before its properties are set. Name and style are
        ' applied to the instance already in the collection.
        dgTaglieEColori.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {dgviewTextColumn})

        dgviewTextColumn.Name = StrNomeColonna
        dgviewTextColumn.HeaderText = strIntestazioneCol
        dgviewTextColumn.Width = intWidth

        With dgviewTextColumn
            txtInComodo = CType(dgviewTextColumn, DataGridViewTextBoxColumn)
            txtInComodo.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            txtInComodo.DefaultCellStyle.ForeColor = coloreTEsto
            txtInComodo.DefaultCellStyle.Font = New Font(dgTaglieEColori.Font, FontStyle.Bold)
            txtInComodo.DefaultCellStyle.BackColor = coloreCella
            ' Passing Nothing leaves the column unbound. Only the colour columns bind to dataset
            ' fields.
            txtInComodo.DataPropertyName = _DataPropertyNAme
            txtInComodo.Visible = bitVisibile


        End With
    End Sub

    Private Sub btnRettGiacenza_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        Call RettificaGiacenza()
    End Sub

    Private Sub lnkRettificaArtConVarianti_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        Call RettificaGiacenza()
    End Sub

    ' *********************************************************
    'RETTIFICA GIACENZA
    ' *********************************************************

    Sub RettificaGiacenza()
        ' Both the article ID and the warehouse are needed before any adjustment. Each missing
        ' value stops the method with a message.
        If Len2(txtIDArticolo.Text) = 0 Then
            MessageBoxAutoClose.Show("Registrare o caricare prima l'articolo!", "Attenzione")
            Exit Sub
        End If

        Dim intIDArt As Integer = Convert.ToInt32(txtIDArticolo.Text)
        ' seleziono il magazzino 
        If Len2(cmbMagazzino.Text) = 0 Then
            MessageBoxAutoClose.Show("Selezionare il Magazzino di riferimento", "attenzione")
            cmbMagazzino.Focus()
            Exit Sub
        End If

        ' The type chosen on screen wins. If the stored type differs, the ARTICOLI row is updated
        ' before the adjustment, so the adjustment works on the displayed type.
        Dim intIDTipologiaArt As Integer = CInt(_RicavaIDTipologiart())
        Dim intIDTipologiaArtREG As Integer = cl._sqlScalar_int("SELECT IDTipologiaArticolo FROM ARTICOLI WHERE IDArticolo = '" & intIDArticolo & "'")
        If intIDTipologiaArt <> intIDTipologiaArtREG Then
            cl._sql_comando("UPDATE ARTICOLI SET IDTipologiaArticolo = '" & intIDTipologiaArt & "' WHERE IDArticolo = '" & intIDArticolo & "'")
        End If


        Dim intIDMagazzino As Integer = Convert.ToInt32(cmbMagazzino.SelectedValue)

        ' Types 2 and 3 match the lots/expiry and serial-number entries of the type list. They are
        ' refused, and every other type opens the quantity adjustment.
        Select Case intIDTipologiaArt
            Case 2, 3
                MessageBoxAutoClose.Show("La rettifica per gli articoli con Lotti e seriale non è ancora disponibile", "attenzione")
                Exit Sub
            Case Else


                visRettificaQta(Me, intIDMagazzino, intIDArt)

        End Select

        ' Reloads the article fields after the adjustment so the screen shows the new stock.
        Call PopolaTextBox(intIDArt)
    End Sub

    Private Sub lnkScaricaArtConVarianti_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkScaricaArtConVarianti.LinkClicked
        Call ScaricaINMagazzino()
    End Sub

    Private Sub lnkCaricaArtConVarianti_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkCaricaArtConVarianti.LinkClicked
        Call CaricaArtInMagazzino()
    End Sub

    Private Sub btnCaricaMerce_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        Call CaricaArtInMagazzino()
    End Sub

    Private Sub btnScaricaMerce_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        Call ScaricaINMagazzino()
    End Sub

    ' *********************************************************
    'SCARICO DA MAGAZZINO DDT
    ' *********************************************************
    Sub ScaricaINMagazzino()


        ' The same preconditions as the adjustment apply: a saved article and a chosen warehouse.
        If Len2(txtIDArticolo.Text) = 0 Then
            MessageBoxAutoClose.Show("Registrare o caricare prima l'articolo!", "Attenzione")
            Exit Sub
        End If

        Dim StrTaglia, StrColore, StrFornitore As String

        ' seleziono il magazzino 
        If Len2(cmbMagazzino.Text) = 0 Then
            MessageBoxAutoClose.Show("Selezionare il Magazzino di riferimento", "attenzione")
            cmbMagazzino.Focus()
            Exit Sub
        End If

        ' Sets the form-level article ID from the text box. The type queries below and later code
        ' use that field.
        intIDArticolo = Convert.ToInt32(txtIDArticolo.Text)
        If Len2(cmbCat.Text) <> 0 Then
            StrColore = cmbCat.Text
        End If

        cmbFornitore.Text = cmbFornitore.Text

        Dim intIDMagazzino As Integer = Convert.ToInt32(cmbMagazzino.SelectedValue)


        ' controllo tipologia articolo
        Dim intIDTipologiaArt As Integer = CInt(_RicavaIDTipologiart())
        ' The stored type is brought into line with the on-screen type before unloading, as in
        ' RettificaGiacenza.
        Dim intIDTipologiaArtREG As Integer = cl._sqlScalar_int("SELECT IDTipologiaArticolo FROM ARTICOLI WHERE IDArticolo = '" & intIDArticolo & "'")
        If intIDTipologiaArt <> intIDTipologiaArtREG Then
            cl._sql_comando("UPDATE ARTICOLI SET IDTipologiaArticolo = '" & intIDTipologiaArt & "' WHERE IDArticolo = '" & intIDArticolo & "'")
        End If


        ' Type 4, the size/colour articles, gets no unload here. For the others the unload form
        ' opens with 0 for both middle arguments.
        If intIDTipologiaArt <> 4 Then
            visSCarica(Me, Convert.ToInt32(txtIDArticolo.Text), 0, 0, intIDMagazzino)

            ' The worker is started only when it is idle, because RunWorkerAsync throws if it is
            ' already running.
            If BackgroundWorker_CaricoMag.IsBusy <> True Then
                ' Start the asynchronous operation.
                BackgroundWorker_CaricoMag.RunWorkerAsync()
            End If
        End If
    End Sub

    ' *********************************************************
    'bottone diagnostica
    ' *********************************************************
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Dim strReport As String
        ' Shows the name of the first grid column, which after a rebuild is _Colore.
        strReport = dgTaglieEColori.Columns(0).Name
        MessageBoxAutoClose.Show(strReport, "Attenzione")
    End Sub

    ' *********************************************************
    'bottone Ricava IDTipologiaARt
    ' *********************************************************
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Dim strReport As String
        strReport = _RicavaIDTipologiart()
        MessageBoxAutoClose.Show(strReport, "Attenzione")
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim intTipologiaARt As Integer
        ' A new article being registered has no stored type, so it defaults to 0.
        If Registra Then
            intTipologiaARt = 0
        Else
            intTipologiaARt = Convert.ToInt32(SQL_RicavaIDTipologiaArticolo(txtIDArticolo.Text))
        End If


        ' Item positions match type numbers, so the list index equals the type ID. This list
        ' offers only types 0 to 3.
        cmbTipologiaArticolo.Items.Clear()
        cmbTipologiaArticolo.Items.Insert(0, "Articolo con Magazzino")
        cmbTipologiaArticolo.Items.Insert(1, "Articolo Assemblato")
        cmbTipologiaArticolo.Items.Insert(2, "Articolo Con Lotti/Scadenze")
        cmbTipologiaArticolo.Items.Insert(3, "Articolo con Numero Seriale")

        ' The list is rebuilt before the type name is set as text, so that name can exist among
        ' the items.
        cmbTipologiaArticolo.Text = _RicavaNomeTipologiaArt(intTipologiaARt)
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Dim intTipologiaARt As Integer
        If Registra Then
            intTipologiaARt = 0
        Else
            intTipologiaARt = Convert.ToInt32(SQL_RicavaIDTipologiaArticolo(txtIDArticolo.Text))
        End If


        ' Same as Button4, but with all six types, 0 to 5, including size/colour and no-stock
        ' items.
        cmbTipologiaArticolo.Items.Clear()
        cmbTipologiaArticolo.Items.Insert(0, "Articolo con Magazzino")
        cmbTipologiaArticolo.Items.Insert(1, "Articolo Assemblato")
        cmbTipologiaArticolo.Items.Insert(2, "Articolo Con Lotti/Scadenze")
        cmbTipologiaArticolo.Items.Insert(3, "Articolo con Numero Seriale")
        cmbTipologiaArticolo.Items.Insert(4, "Articolo Taglie e Colori")
        cmbTipologiaArticolo.Items.Insert(5, "Articolo/Servizio Senza Magazzino")

        cmbTipologiaArticolo.Text = _RicavaNomeTipologiaArt(intTipologiaARt)
    End Sub

    Private Sub opzVisFornitori_Click(sender As Object, e As EventArgs) Handles opzVisFornitori.Click
        ' ricava idtipologiaArticolo
        Dim intIDTipologiaArticolo As Integer = CInt(_RicavaIDTipologiart())
        Dim intIDArt As Integer
        ' An unsaved article is filtered as ID 0.
        If Len2(txtIDArticolo.Text) = 0 Then
            intIDArt = 0
        Else
            intIDArt = Convert.ToInt32(txtIDArticolo.Text)
        End If

        FiltraSerialiLottiXIDArticolo(intIDArt, intIDTipologiaArticolo)
    End Sub

    Private Sub opzRaggruppaPerDataScad_Click(sender As Object, e As EventArgs) Handles opzRaggruppaPerDataScad.Click
        ' ricava idtipologiaArticolo
        Dim intIDTipologiaArticolo As Integer = CInt(_RicavaIDTipologiart())
        Dim intIDArt As Integer
        If Len2(txtIDArticolo.Text) = 0 Then
            intIDArt = 0
        Else
            intIDArt = Convert.ToInt32(txtIDArticolo.Text)
        End If

        FiltraSerialiLottiXIDArticolo(intIDArt, intIDTipologiaArticolo)
    End Sub

    Private Sub cmbTipoDiTaglia_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbTipoDiTaglia.SelectionChangeCommitted
        Call AggiornaTipoTaglieSelezionata()
    End Sub

    Sub AggiornaTipoTaglieSelezionata()
        Dim intIDTaglieEColori, intIDTipologiaArticolo As Integer
        ' Reads the chosen size type from the combo's SelectedValue.
        intIDTaglieEColori = Convert.ToInt32(cmbTipoDiTaglia.SelectedValue)
        intIDTipologiaArticolo = CInt(_RicavaIDTipologiart())
        ' Only size/colour articles, type 4, rebuild the grid when the size type changes. Other
        ' types ignore the selection.
        Select Case intIDTipologiaArticolo
            Case 4 ' articolo con taglie e colori
                Call PopolaDgTaglieEColori(intIDArticolo, intIDTaglieEColori)
            Case Else

        End Select
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs)
        Dim intIDTaglieEColori, intIDTipologiaArt As Integer
        Dim intIDArt As Integer
        intIDTaglieEColori = Convert.ToInt32(cmbTipoDiTaglia.SelectedValue)
        intIDTipologiaArt = CInt(_RicavaIDTipologiart())

        ' Shows the type, the form-level article ID and the size type together in one message.
        MessageBoxAutoClose.Show("intIDTipologiaArt = " & intIDTipologiaArt & vbNewLine &
                                 "intIDArticolo = " & intIDArticolo & vbNewLine &
                                 "intIDTaglia = " & intIDTaglieEColori, "Attenzione")
    End Sub
    Private Sub Button9_Click_1(sender As Object, e As EventArgs)
        btnSelFornitorePrCarico.Enabled = False
    End Sub
    Private Sub Button10_Click(sender As Object, e As EventArgs)
        btnSelFornitorePrCarico.Enabled = True
    End Sub

    Private Sub btnViewUM2_Click(sender As Object, e As EventArgs) Handles btnViewUM2.Click
        Try
            ' intElementoSel is reset before visUM, so a value left over from an earlier call
            ' cannot be taken as a new selection.
            intElementoSel = 0
            visUM()

            ' Storing combobox selected values/address in a variable
            Dim tempvalueCmbUm As String
            Dim tempvalueCmbFX As String
            Dim tempvalueCmbUmPeso As String
            ' The current unit texts are saved because refilling the combos below resets what they
            ' show.
            tempvalueCmbUmPeso = cmbUmPeso.Text
            tempvalueCmbUm = cmbUM.Text

            ' Refreshing table in combobox after inserting new value.
            Call PopolacmbUM()
            Call PopolacmbUM2()
            ' Restoring the previously selected values/addresses in the combobox.
            cmbUM.Text = tempvalueCmbUm

            ' Testing if a value has been added to the combobox.
            If intElementoSel = vbNullString Or intElementoSel = 0 Then

                ' When nothing was added, the weight unit is restored. An empty saved value clears
                ' it.
                If Len2(tempvalueCmbUmPeso) = 0 Then
                    cmbUmPeso.Text = Nothing
                Else
                    cmbUmPeso.Text = tempvalueCmbUmPeso
                End If

            Else
                ' Repositioning on the selected value after the refresh.
                cmbUmPeso.SelectedValue = intElementoSel
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "errore")
        End Try

    End Sub

    ''' <summary>
    ''' The tooltip shows the stored image path. The path can be empty when no image is attached.
    ''' </summary>
    Private Sub pbFotoArt_MouseEnter(sender As Object, e As EventArgs) Handles pbFotoArt.MouseEnter
        ToolTip2.ToolTipTitle = "Percorso immagine Articolo"
        ToolTip2.SetToolTip(pbFotoArt, str_PathFileAllegato)
    End Sub

    Private Sub btnInsFoto_MouseEnter(sender As Object, e As EventArgs) Handles btnInsFoto.MouseEnter
        ' The save hint appears only when an image path is held.
        If str_PathFileAllegato <> Nothing Then
            ToolTip2.SetToolTip(btnInsFoto, "Per Salvare l'immagine cliccare sul pulsante modifica.")
        End If
    End Sub

    ' --------------------------------------------------------------------------------
    ' A partire da un articolo esistente, crea il nuovo articolo uguale
    ' ma senza id e codice articolo proponendolo come nuovo articolo da inserire
    ' --------------------------------------------------------------------------------
    Public Sub NuovoArticoloPerDuplicazione()
        ' Registra = True switches the form to insert mode. Button4 and Button6 then treat the
        ' type as 0 instead of reading it from the database.
        Registra = True

        lblErrCodArt.Visible = False
        lblErrBarcode.Visible = False


        ' Quick loading is hidden, and the initial-load fields are enabled because a new article
        ' can take a first stock load.
        btnCaricoRapido.Visible = False
        txtQtaCaricoIniziale.Enabled = True
        cmbFornitoreXPrimoCarico.Enabled = True
        btnSelFornitorePrCarico.Enabled = True

        ' --------------------------------------------------------------'
        ' Pulisco tutti i campi
        PulisciCampiPerDuplicazione()

        '-----------------------------------------------------------------------------
        'Azzera le variabili precendentemente richiamate
        AzzeraVariabili()

        ' An open dlgArticoli is closed so it cannot keep showing the article that was copied.
        If VerificaFormAperto("dlgArticoli") Then ChiusuraForm_dlgArticoli()

        ' imposta i valori predefiniti
        Call ImpostaControPartitaVenditaPredef()
        Call ImpostaControPartitaAcqPredef()

        ' posiziona il campo di inserimento sul codice articolo
        TabPanello.SelectedIndex = 0 ' seleziona la prima lingula del tabpanello
        ' Filtering by ID 0 empties the barcode, assembly, sales/purchase, lots/serials and
        ' size/colour grids of the copied article.
        Call FiltraBarcodeAssociatiPerArticolo(0)
        Call FiltraArtAssemblXIDArticolo(0)
        Call FiltraRapportoVenditeAcqXIDArt(0)
        Call FiltraSerialiLottiXIDArticolo(0, 0)
        Call PopolaDgTaglieEColori(0, 0)
        Dim decPrzAcq As Decimal
        ' The purchase price is read after the field-clearing step. The price lists start from
        ' whatever value that step leaves, and 0 when it is empty.
        If Len2(txtPrzAcq4Dec.Text) = 0 Then
            decPrzAcq = 0
        Else
            decPrzAcq = CDec(txtPrzAcq4Dec.Text)
        End If
        Call InizializzaListiniInDatagrd(0, 0, decPrzAcq, 0, 0, 0, 0, 0, 0)

        btnRegArt.Text = "Salva"
        MnuInseriscieDuplica.Text = "Salva" & vbNewLine & "e Duplica"
        lblFornitore.Text = "Fornitore"

        txtBarcode.Focus()

        panCaricoIniziale.Enabled = True
        Dim intTipologia As Integer
        ' Maps the on-screen type name back to its number. Text that matches no name leaves the
        ' type at 0.
        Select Case Trim(cmbTipologiaArticolo.Text)
            Case "Articolo con Magazzino" : intTipologia = 0
            Case "Articolo Assemblato" : intTipologia = 1
            Case "Articolo Con Lotti/Scadenze" : intTipologia = 2
            Case "Articolo con Numero Seriale" : intTipologia = 3
            Case "Articolo Taglie e Colori" : intTipologia = 4
            Case "Articolo/Servizio Senza Magazzino" : intTipologia = 5
        End Select
        Call SelezionaTipologiaArticolo(intTipologia)

    End Sub
End Class
