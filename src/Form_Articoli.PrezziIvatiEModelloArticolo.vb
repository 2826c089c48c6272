Imports ObveVik.ConnessioneDati

Partial Public Class Form_Articoli
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmbMarcaVeicolo As ComboBox

    ''' <summary>
    ''' Created by filldatasetandview over a view of article IDs sorted by description. The
    ''' navigation buttons move its Position, and txtIDArticolo, bound to the same view, then shows
    ''' the ID of the row at that position.
    ''' </summary>
    Private cm As CurrencyManager
    ''' <summary>
    ''' Discounted purchase price for which the price lists in the grid were last recalculated.
    ''' VerificaAggtxtPrzUnitScontatoAggiornato compares the current field against it to decide
    ''' whether a recalculation is needed.
    ''' </summary>
    Dim txtPrzAcquistoUnitAggiornato As Decimal


    ''' <summary>
    ''' Turns the net list price into the VAT-inclusive price using the VAT code selected in
    ''' cmbCodiceIVA. It then recomputes a 4-decimal net from the displayed gross, so the three
    ''' price fields always agree with what is shown on screen.
    ''' </summary>
    Public Sub _CalcolaPrzIvato()
        Dim iva As Decimal
        Dim PrzIvato As Decimal
        Dim codiceIVA As Integer
        Dim prezzo As Decimal
        Dim a As String
        a = txtPrzListinoCostr.Text
        ' A period is read as the decimal comma, unless the text already has a comma or ends in a
        ' three-digit group, as the box shows 1500 ("1.500,00", or "1.500" with no decimals).
        If InStr(a, ",") = 0 And Len(a) - InStrRev(a, ".") <> 3 Then txtPrzListinoCostr.Text = a.Replace(".", ",")
        ' An empty field or a lone comma cannot be converted by CDec, so both are treated as a
        ' price of zero.
        If Len2(txtPrzListinoCostr.Text) = 0 Then
            prezzo = 0.00
        ElseIf txtPrzListinoCostr.Text = "," Then
            prezzo = 0.00
        Else
            prezzo = CDec(txtPrzListinoCostr.Text)
        End If

        ' Convert.ToInt32 turns a missing selection (Nothing) into 0, so the VAT helpers receive
        ' code 0 when no VAT code is chosen.
        codiceIVA = Convert.ToInt32(cmbCodiceIVA.SelectedValue)
        ' When the 4-decimal net already holds a value, the gross is computed from it rather than
        ' from the rounded list price, so precision beyond SQL_intNumDecPrz decimals carries into
        ' the gross.
        If Len2(txtPrzAcq4Dec.Text) = 0 OrElse Math.Round(CDec(txtPrzAcq4Dec.Text), SQL_intNumDecPrz, MidpointRounding.AwayFromZero) <> prezzo Then
            PrzIvato = CalcoloIVA(prezzo, codiceIVA)
            txtPrzListinoCostruttoreIvato.Text = FormatNumber(PrzIvato, SQL_intNumDecPrz)

        Else
            PrzIvato = CalcoloIVA(CDec(txtPrzAcq4Dec.Text), codiceIVA)
            txtPrzListinoCostruttoreIvato.Text = FormatNumber(PrzIvato, SQL_intNumDecPrz)

        End If

        ' The net field is rewritten with SQL_intNumDecPrz decimals. For example, with 2 decimals
        ' an entry of 12,5 becomes 12,50.
        txtPrzListinoCostr.Text = FormatNumber(prezzo, SQL_intNumDecPrz)
        ' The 4-decimal net is derived back from the gross text just written, that is, from the
        ' rounded gross as displayed.
        iva = scorporoIVA(CDec(txtPrzListinoCostruttoreIvato.Text), codiceIVA)
        txtPrzAcq4Dec.Text = FormatNumber(iva, 4)
    End Sub

    ''' <summary>
    ''' Works the other way from _CalcolaPrzIvato: it starts from the VAT-inclusive list price and
    ''' removes the VAT. The same net value is written twice, once rounded to SQL_intNumDecPrz
    ''' decimals and once to 4 decimals.
    ''' </summary>
    Public Sub _ScorporaPrzIvato()
        Dim codiceIVA As Integer
        Dim a As String
        Dim prezzo As Decimal
        a = txtPrzListinoCostruttoreIvato.Text
        ' A period is read as the decimal comma, unless the text already has a comma or ends in a
        ' three-digit group, as the box shows 1500 ("1.500,00", or "1.500" with no decimals).
        If InStr(a, ",") = 0 And Len(a) - InStrRev(a, ".") <> 3 Then txtPrzListinoCostruttoreIvato.Text = a.Replace(".", ",")
        If Len2(txtPrzListinoCostruttoreIvato.Text) = 0 Then
            prezzo = 0.00
        ElseIf txtPrzListinoCostruttoreIvato.Text = "," Then
            prezzo = 0.00
        Else
            prezzo = CDec(txtPrzListinoCostruttoreIvato.Text)
        End If

        codiceIVA = Convert.ToInt32(cmbCodiceIVA.SelectedValue)
        txtPrzListinoCostruttoreIvato.Text = FormatNumber(prezzo, SQL_intNumDecPrz)
        txtPrzListinoCostr.Text = FormatNumber(scorporoIVA(prezzo, codiceIVA), SQL_intNumDecPrz)
        txtPrzAcq4Dec.Text = FormatNumber(scorporoIVA(prezzo, codiceIVA), 4)
    End Sub

    ''' <summary>
    ''' After the user leaves the discounted net purchase price, the gross field is recomputed
    ''' first. The price-list check that follows relies on txtPrzAcqSc having just been reformatted
    ''' as a number.
    ''' </summary>
    Private Sub txtPrzAcqSc_Validated(sender As Object, e As EventArgs) Handles txtPrzAcqSc.Validated

        _CalcolaPrzAcquistoIvato()
        VerificaAggtxtPrzUnitScontatoAggiornato()
    End Sub

    ''' <summary>
    ''' Same sequence as above, starting from the gross discounted purchase price.
    ''' _ScorporaPrzAcquistoIvato rewrites txtPrzAcqSc before the comparison reads it.
    ''' </summary>
    Private Sub txtPrzAcqScIvato_Validated(sender As Object, e As EventArgs) Handles txtPrzAcqScIvato.Validated
        _ScorporaPrzAcquistoIvato()
        VerificaAggtxtPrzUnitScontatoAggiornato()
    End Sub

    ''' <summary>
    ''' Recalculates the grid price lists only when the discounted net price really changed. It then
    ''' stores the new value, so validating the field again without an edit does not repeat the
    ''' recalculation.
    ''' </summary>
    Public Sub VerificaAggtxtPrzUnitScontatoAggiornato()
        If CDbl(txtPrzAcqSc.Text) <> Convert.ToDouble(txtPrzAcquistoUnitAggiornato) Then
            AggiornaListiniDaModificaPrzBaseInDatagrid()
            txtPrzAcquistoUnitAggiornato = CDec(txtPrzAcqSc.Text)
        End If
    End Sub


    ''' <summary>
    ''' Removes VAT from the discounted purchase price. Unlike the list-price version, only an empty
    ''' field is mapped to zero here.
    ''' </summary>
    Public Sub _ScorporaPrzAcquistoIvato()
        Dim codiceIVA As Integer
        Dim prezzo As Decimal
        If Len2(txtPrzAcqScIvato.Text) = 0 Then
            prezzo = 0.00
        Else
            prezzo = CDec(txtPrzAcqScIvato.Text)
        End If

        codiceIVA = Convert.ToInt32(cmbCodiceIVA.SelectedValue)
        txtPrzAcqScIvato.Text = FormatNumber(prezzo, SQL_intNumDecPrz)
        txtPrzAcqSc.Text = FormatNumber(scorporoIVA(prezzo, codiceIVA), SQL_intNumDecPrz)
        txtPrzSc4Dec.Text = FormatNumber(scorporoIVA(prezzo, codiceIVA), 4)
    End Sub

    ''' <summary>
    ''' Purchase-price counterpart of _CalcolaPrzIvato. It uses txtPrzSc4Dec as the 4-decimal net,
    ''' preferring it when filled, and refreshes it from the rounded gross at the end.
    ''' </summary>
    Public Sub _CalcolaPrzAcquistoIvato()
        Dim iva As Decimal
        Dim przivato As Decimal
        Dim codiceIVA As Integer
        Dim prezzo As Decimal
        If Len2(txtPrzAcqSc.Text) = 0 Then
            prezzo = 0.00
        Else
            prezzo = CDec(txtPrzAcqSc.Text)
        End If

        codiceIVA = Convert.ToInt32(cmbCodiceIVA.SelectedValue)
        If Len2(txtPrzSc4Dec.Text) = 0 OrElse Math.Round(CDec(txtPrzSc4Dec.Text), SQL_intNumDecPrz, MidpointRounding.AwayFromZero) <> prezzo Then
            przivato = CalcoloIVA(prezzo, codiceIVA)
            txtPrzAcqScIvato.Text = FormatNumber((przivato), SQL_intNumDecPrz)
        Else
            przivato = CalcoloIVA(CDec(txtPrzSc4Dec.Text), codiceIVA)
            txtPrzAcqScIvato.Text = FormatNumber((przivato), SQL_intNumDecPrz)
        End If

        txtPrzAcqSc.Text = FormatNumber(prezzo, SQL_intNumDecPrz)
        iva = scorporoIVA(CDec(txtPrzAcqScIvato.Text), codiceIVA)
        txtPrzSc4Dec.Text = FormatNumber(iva, 4)
    End Sub

    ''' <summary>
    ''' Loads every article ID sorted by description, wraps the rows in a new DataView and takes
    ''' that view's CurrencyManager from the form's BindingContext. It positions the manager and
    ''' only then binds txtIDArticolo, so the box shows the chosen row.
    ''' </summary>
    Public Sub filldatasetandview(ByVal intIDArt As Integer)
        Dim ds As New DataSet()
        Dim nPosRec As Integer
        Dim svStr As String
        svStr = "SELECT IDArticolo FROM ARTICOLI ORDER BY Descrizione"
        ds = cl._DataSet(svStr, "ARTICOLI")
        Dim dv As DataView = New DataView(ds.Tables("ARTICOLI"))
        cm = CType(Me.BindingContext(dv), CurrencyManager)
        ' Linear search for the requested ID. If the ID is not in the table, nPosRec keeps its
        ' default of 0 and the first article by description is shown.
        If intIDArt <> Nothing Then
            For i As Integer = 0 To ds.Tables("ARTICOLI").Rows.Count - 1
                If ds.Tables("ARTICOLI").Rows(i).Item("IDArticolo") = intIDArt Then
                    nPosRec = i
                End If
            Next
        Else
            ' Without a requested ID, the position moves one row past the manager's current
            ' position.
            nPosRec = cm.Position + 1
        End If
        visPosizioneCorrente(nPosRec)
        bindfields(dv)
    End Sub

    ''' <summary>
    ''' Clearing first prevents a second Text binding from being added each time the list is
    ''' reloaded.
    ''' </summary>
    Public Sub bindfields(ByVal dv As DataView)

        txtIDArticolo.DataBindings.Clear()
        txtIDArticolo.DataBindings.Add("text", dv, "IDArticolo")
    End Sub


    ''' <summary>
    ''' CurrencyManager keeps Position within 0 to Count-1, so the counter always shows a valid row.
    ''' For example, with position 0 and lblNumArt showing 40, the text reads "1     di    40".
    ''' </summary>
    Public Sub visPosizioneCorrente(ByVal nPosRecord As Integer)

        cm.Position = nPosRecord
        txtPosRec.Text = cm.Position + 1 & "     di    " & lblNumArt.Text
    End Sub


    ''' <summary>
    ''' An empty ID box means the list has not been loaded yet, so it is loaded before cm is used.
    ''' If the table has no rows, the ID stays empty and no article is loaded.
    ''' </summary>
    Private Sub btnLast_Click(sender As Object, e As EventArgs) Handles btnLast.Click

        If Len2(txtIDArticolo.Text) = 0 Then
            filldatasetandview(Nothing)
        End If
        cm.Position = cm.Count - 1
        visPosizioneCorrente(cm.Position)
        If Len2(txtIDArticolo.Text) <> 0 Then

            ' The binding has already updated txtIDArticolo to the new row. The form is cleared
            ' and refilled from that ID so no values from the previous article remain.
            intIDArticolo = Convert.ToInt32(txtIDArticolo.Text)
            PulisciCampi()
            PopolaTextBox(intIDArticolo)

        End If

    End Sub


    ''' <summary>
    ''' Position+1 is clamped at the last row, so pressing Next on the last article reloads that
    ''' same article.
    ''' </summary>
    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click

        If Len2(txtIDArticolo.Text) = 0 Then
            filldatasetandview(Nothing)
        End If
        cm.Position = cm.Position + 1
        visPosizioneCorrente(cm.Position)
        If Len2(txtIDArticolo.Text) <> 0 Then

            intIDArticolo = Convert.ToInt32(txtIDArticolo.Text)
            PulisciCampi()
            PopolaTextBox(intIDArticolo)

        End If


    End Sub

    ''' <summary>
    ''' Position-1 is clamped at 0, so pressing Previous on the first article reloads it.
    ''' </summary>
    Private Sub btnPrevious_Click(sender As Object, e As EventArgs) Handles btnPrevious.Click
        If Len2(txtIDArticolo.Text) = 0 Then
            filldatasetandview(Nothing)
        End If
        cm.Position = cm.Position - 1
        visPosizioneCorrente(cm.Position)
        If Len2(txtIDArticolo.Text) <> 0 Then

            intIDArticolo = Convert.ToInt32(txtIDArticolo.Text)
            PulisciCampi()
            PopolaTextBox(intIDArticolo)

        End If


    End Sub


    ''' <summary>
    ''' Moves to the first article in description order.
    ''' </summary>
    Private Sub btnFirst_Click(sender As Object, e As EventArgs) Handles btnFirst.Click
        If Len2(txtIDArticolo.Text) = 0 Then
            filldatasetandview(Nothing)
        End If
        cm.Position = 0
        visPosizioneCorrente(cm.Position)
        If Len2(txtIDArticolo.Text) <> 0 Then

            intIDArticolo = Convert.ToInt32(txtIDArticolo.Text)
            PulisciCampi()
            PopolaTextBox(intIDArticolo)

        End If

    End Sub


    ''' <summary>
    ''' The focus handlers below highlight the field being edited and restore it when focus leaves.
    ''' </summary>
    Private Sub txtModello_GotFocus(sender As Object, e As EventArgs) Handles txtModello.GotFocus
        YellowColor(txtModello)

    End Sub

    Private Sub txtModello_LostFocus(sender As Object, e As EventArgs) Handles txtModello.LostFocus
        WhiteColor(txtModello)


    End Sub


    Private Sub cmbMarca_GotFocus(sender As Object, e As EventArgs)
        YellowColor(cmbMarcaVeicolo)

    End Sub

    Private Sub cmbMarca_LostFocus(sender As Object, e As EventArgs)
        WhiteColor(cmbMarcaVeicolo)


    End Sub
    Private Sub txtTipo_GotFocus(sender As Object, e As EventArgs) Handles txtTipo.GotFocus
        YellowColor(txtTipo)

    End Sub

    Private Sub txtTipo_LostFocus(sender As Object, e As EventArgs) Handles txtTipo.LostFocus
        WhiteColor(txtTipo)

    End Sub

    Private Sub txtSerie_GotFocus(sender As Object, e As EventArgs) Handles txtSerie.GotFocus
        YellowColor(txtSerie)

    End Sub

    Private Sub txtSerie_LostFocus(sender As Object, e As EventArgs) Handles txtSerie.LostFocus
        WhiteColor(txtSerie)

    End Sub


    ''' <summary>
    ''' Fills the description box's suggestion list with every article description, in alphabetical
    ''' order, so existing names are offered while typing.
    ''' </summary>
    Public Sub PopolaTxtDescrizione()

        Dim SvStrSql As String
        Dim ds As DataSet

        SvStrSql = "SELECT Descrizione FROM ARTICOLI Order by Descrizione "

        ds = cl._DataSet(SvStrSql, "ARTICOLI")

        Dim coll As New AutoCompleteStringCollection()

        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            coll.Add(ds.Tables(0).Rows(i).Item("Descrizione").ToString)
        Next


        txtDescrizione.AutoCompleteSource = AutoCompleteSource.CustomSource
        txtDescrizione.AutoCompleteCustomSource = coll
        txtDescrizione.AutoCompleteMode = AutoCompleteMode.SuggestAppend

    End Sub


    ''' <summary>
    ''' Opens the vehicle model dialog filtered by the current brand and model. The dialog reports
    ''' its choice through intElementoSel, which is reset to 0 first so a value left by an earlier
    ''' dialog is not read as a new choice.
    ''' </summary>
    Private Sub BtnModelloArt_Click(sender As Object, e As EventArgs)

        intElementoSel = 0
        Dim svMod As String
        Dim svMarca As String
        Dim svScelta As String
        Dim StrSQL As String
        Dim ds As DataSet
        Dim Row As Integer


        If Len2(txtModello.Text) = 0 Then
            svMod = ""
        Else
            svMod = Trim(txtModello.Text)
        End If
        If Len2(cmbMarcaVeicolo.Text) = 0 Then
            svMarca = ""
        Else
            svMarca = Trim(cmbMarcaVeicolo.Text)
        End If

        Dim f As New DlgModelli_Veicoli

        f._strMarca = svMarca
        f._strModello = svMod


        f.ShowDialog(Me)


        ' The model text is saved before the suggestion list is rebuilt and restored afterwards
        ' when no model was chosen.
        svScelta = txtModello.Text
        PopolaTxtModelloVeicolo(cmbMarcaVeicolo.Text)

        If intElementoSel = Nothing Or intElementoSel = 0 Then
            If Len2(svScelta) = 0 Then
                txtModello.Text = Nothing
            Else
                txtModello.Text = svScelta
            End If

        Else


            StrSQL = "SELECT * FROM TabVeicoli_Modelli WHERE IDModello = '" & intElementoSel & "'"

            ds = cl._DataSet(StrSQL, "TabVeicoli_Modelli")


            ' Copies brand, model, engine type and displacement of the chosen model into the
            ' fields. If several rows matched, the last row's values are the ones kept.
            For Row = 0 To ds.Tables(0).Rows.Count - 1

                cmbMarcaVeicolo.Text = ds.Tables(0).Rows(Row).Item("Marca").ToString
                txtModello.Text = ds.Tables(0).Rows(Row).Item("ModelloVeicolo").ToString
                txtTipo.Text = ds.Tables(0).Rows(Row).Item("Tipomotore").ToString
                txtSerie.Text = ds.Tables(0).Rows(Row).Item("Cilindrata").ToString

            Next


        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the model suggestions, limited to the given brand when one is supplied. Single
    ''' quotes are doubled to keep the literal valid, so O'X becomes WHERE Marca = 'O''X'. An empty
    ''' brand leaves the filter as Nothing, which concatenates as empty text and lists every model.
    ''' </summary>
    Public Sub PopolaTxtModelloVeicolo(ByVal Marca As String)
        Dim StrSql As String
        Dim ds As DataSet
        Dim cont As Integer

        If Len2(Marca) <> 0 Then
            StrSql = "WHERE Marca = '" & Replace(Marca, "'", "''") & "' "
        Else
            StrSql = Nothing
        End If

        Dim sSQL As String = "SELECT ModelloVeicolo FROM TabVeicoli_Modelli " & StrSql & " Order by ModelloVeicolo "

        ds = cl._DataSet(sSQL, "TabVeicoli_Modelli")


        Dim coll As New AutoCompleteStringCollection()

        For cont = 0 To ds.Tables(0).Rows.Count - 1
            coll.Add(ds.Tables(0).Rows(cont).Item("ModelloVeicolo").ToString)
        Next


        txtModello.AutoCompleteSource = AutoCompleteSource.CustomSource
        txtModello.AutoCompleteCustomSource = coll
        txtModello.AutoCompleteMode = AutoCompleteMode.SuggestAppend

    End Sub

    ''' <summary>
    ''' Opens the brand dialog and reloads the brand list. If a brand was chosen, its ID selects the
    ''' matching entry; otherwise the text typed before is put back.
    ''' </summary>
    Private Sub BtnMarcaArt_Click(sender As Object, e As EventArgs)
        intElementoSel = 0
        Dim svScelta As String
        DlgMarcheVeicolo.ShowDialog()


        svScelta = cmbMarcaVeicolo.Text
        PopolaCmbMarcaAuto()

        If intElementoSel = Nothing Or intElementoSel = 0 Then
            If Len2(svScelta) = 0 Then
                cmbMarcaVeicolo.Text = Nothing
            Else
                cmbMarcaVeicolo.Text = svScelta
            End If

        Else
            cmbMarcaVeicolo.SelectedValue = intElementoSel
        End If
    End Sub

    ''' <summary>
    ''' Same as PopolaTxtModelloVeicolo, but it always takes the brand from cmbMarcaVeicolo.
    ''' </summary>
    Public Sub PopolaTxtModelloArt()
        Dim StrSql As String
        Dim ds As DataSet
        Dim cont As Integer

        If Len2(cmbMarcaVeicolo.Text) <> 0 Then
            StrSql = "WHERE Marca = '" & Replace(cmbMarcaVeicolo.Text, "'", "''") & "' "
        Else
            StrSql = Nothing
        End If

        Dim sSQL As String = "SELECT ModelloVeicolo FROM TabVeicoli_Modelli " & StrSql & " Order by ModelloVeicolo "

        ds = cl._DataSet(sSQL, "TabVeicoli_Modelli")


        Dim coll As New AutoCompleteStringCollection()

        For cont = 0 To ds.Tables(0).Rows.Count - 1
            coll.Add(ds.Tables(0).Rows(cont).Item("ModelloVeicolo").ToString)
        Next


        txtModello.AutoCompleteSource = AutoCompleteSource.CustomSource
        txtModello.AutoCompleteCustomSource = coll
        txtModello.AutoCompleteMode = AutoCompleteMode.SuggestAppend

    End Sub
    ''' <summary>
    ''' Engine-type suggestions for the selected brand, or for all brands. They follow model order,
    ''' not engine-type order, and one value appears once per model that has it.
    ''' </summary>
    Public Sub PopolaTxTipo()
        Dim StrSql As String
        Dim ds As DataSet
        Dim cont As Integer

        If Len2(cmbMarcaVeicolo.Text) <> 0 Then
            StrSql = "WHERE Marca = '" & Replace(cmbMarcaVeicolo.Text, "'", "''") & "' "
        Else
            StrSql = Nothing
        End If

        Dim sSQL As String = "SELECT Tipomotore FROM TabVeicoli_Modelli " & StrSql & " Order by ModelloVeicolo "

        ds = cl._DataSet(sSQL, "TabVeicoli_Modelli")

        Dim coll As New AutoCompleteStringCollection()

        For cont = 0 To ds.Tables(0).Rows.Count - 1
            coll.Add(ds.Tables(0).Rows(cont).Item("Tipomotore").ToString)
        Next

        txtTipo.AutoCompleteSource = AutoCompleteSource.CustomSource
        txtTipo.AutoCompleteCustomSource = coll
        txtTipo.AutoCompleteMode = AutoCompleteMode.SuggestAppend

    End Sub

    ''' <summary>
    ''' Displacement suggestions built the same way as the engine types, also in model order.
    ''' </summary>
    Public Sub PopolaTxSerieArt()
        Dim StrSql As String
        Dim ds As DataSet
        Dim cont As Integer

        If Len2(cmbMarcaVeicolo.Text) <> 0 Then
            StrSql = "WHERE Marca = '" & Replace(cmbMarcaVeicolo.Text, "'", "''") & "' "
        Else
            StrSql = Nothing
        End If

        Dim sSQL As String = "SELECT Cilindrata FROM TabVeicoli_Modelli " & StrSql & " Order by ModelloVeicolo "

        ds = cl._DataSet(sSQL, "TabVeicoli_Modelli")

        Dim coll As New AutoCompleteStringCollection()

        For cont = 0 To ds.Tables(0).Rows.Count - 1
            coll.Add(ds.Tables(0).Rows(cont).Item("Cilindrata").ToString)
        Next


        txtSerie.AutoCompleteSource = AutoCompleteSource.CustomSource
        txtSerie.AutoCompleteCustomSource = coll
        txtSerie.AutoCompleteMode = AutoCompleteMode.SuggestAppend
    End Sub

    ''' <summary>
    ''' Stock loads, unloads and corrections all pass through ConsentiMovimMag first.
    ''' </summary>
    Private Sub btnCaricaMerce_Click(sender As Object, e As EventArgs) Handles btnCaricaMerce.Click
        If ConsentiMovimMag() = True Then

            CaricaArtInMagazzino()
        End If


    End Sub

    ''' <summary>
    ''' Acts only on a double-click in the Causale column. The IDs are read from hidden columns of
    ''' the current row.
    ''' </summary>
    Private Sub dgVendite_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgVendite.CellDoubleClick
        If dgVendite.Rows.Count = 0 Then
            Exit Sub
        End If
        Dim intNumRiga As Integer
        intNumRiga = dgVendite.CurrentRow.Index

        Dim intIDMovArticoli As Integer
        Dim IntIDDoc As Integer
        Dim intidtipodoc As Integer
        Dim intColonna As Integer

        intColonna = dgVendite.CurrentCell.ColumnIndex

        intIDMovArticoli = CInt(dgVendite.Item("IDMovArticoli_VenditeEAcquisti", intNumRiga).Value)
        IntIDDoc = CInt(dgVendite.Item("IDDocumento_VenditeEAcquisti", intNumRiga).Value)
        intidtipodoc = CInt(dgVendite.Item("IDTipoDoc_VenditeEAcquisti", intNumRiga).Value)

        If dgVendite.Rows(intNumRiga).Cells("Causale_VenditeEAcquisti").ColumnIndex = intColonna Then

            ' When the row has a document ID, the sales or purchase document is opened through
            ' VisualizzaDoc instead.
            If IntIDDoc = Nothing Then 'apre i documenti di carico/scarico magazzino va aperto per modificarli
                Dim f As New frmModMag

                f._numRIga = intNumRiga
                f.intIDMovArticoli = intIDMovArticoli
                f.intIDDoc = IntIDDoc
                f.intIDTipoDoc = intidtipodoc
                f.ShowDialog(Me)
            Else
                VisualizzaDoc(IntIDDoc, intidtipodoc)

            End If

        End If
    End Sub

    ''' <summary>
    ''' Opens the document that moved the article, choosing the opener by document type. For types 2
    ''' and 7 the invoice kind is looked up first and passed along. Any type not listed opens
    ''' nothing but still resets the cursor and closes the wait window.
    ''' </summary>
    Private Sub VisualizzaDoc(ByVal intIDDoc As Integer, ByVal intIDTipoDoc As Integer)

        If intIDDoc = Nothing Then
            MessageBox.Show("Selezionare un documento!")
            Exit Sub
        End If
        Dim row As Integer = dgVendite.CurrentRow.Index
        Cursor = Cursors.WaitCursor
        Attendere.Show()


        Dim TipoFatt As String

        Select Case intIDTipoDoc

            Case 1, 14 'fatture dirette e registrate in cassa
                AperturaForm.ApriDocumentoDiVendita(Me, intIDDoc, intIDTipoDoc, Nothing)
            Case 2 'Preventivo cliente 
                TipoFatt = SQL_RicavaTipoFatt(intIDDoc)
                AperturaForm.ApriDocumentoDiVendita(Me, intIDDoc, 2, TipoFatt)
            Case 7 'Fatture immediate
                TipoFatt = SQL_RicavaTipoFatt(intIDDoc)
                AperturaForm.ApriDocumentoDiVendita(Me, intIDDoc, 7, TipoFatt)
            Case 11 'preventivi accettati
                AperturaForm.ApriDocumentoDiVendita(Me, intIDDoc, 11, Nothing)
            Case 12
                AperturaForm.ApriDocumentoDiVendita(Me, intIDDoc, 12, Nothing)
            Case 5 'Ordini ricevuti da Cliente 
                AperturaForm.ApriDocumentoDiVendita(Me, intIDDoc, 5, Nothing)
            Case 6 'Ordini Confermato in Produzione 
                AperturaForm.ApriDocumentoDiVendita(Me, intIDDoc, 6, Nothing)
            Case 8 'aperturaa scontrino
                AperturaForm.ApriVenditaBanco(Me, intIDDoc)
            Case 10 'Documenti fattura di carico da fornitore
                AperturaForm.ApriRegFattCarico(Me, intIDDoc, intIDTipoDoc)
            Case 16 'Skeda intervento
                AperturaForm.ApriSkIntervento(Me, intIDDoc, intIDTipoDoc)
            Case 17 'Reso da cliente
                AperturaForm.ApriResoDaCliente(Me, intIDDoc, intIDTipoDoc)

        End Select
        Cursor = Cursors.Default
        Attendere.Close()

    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click

    End Sub

    Private Sub btnScaricaMerce_Click(sender As Object, e As EventArgs) Handles btnScaricaMerce.Click
        If ConsentiMovimMag() = True Then
            ScaricaINMagazzino()

        End If
    End Sub

    Private Sub btnRettGiacenza_Click(sender As Object, e As EventArgs) Handles btnRettGiacenza.Click
        If ConsentiMovimMag() = True Then
            RettificaGiacenza()

        End If

    End Sub

    ''' <summary>
    ''' Allows stock movements only for an article that already has an ID and whose type keeps
    ''' stock. Otherwise it shows an auto-closing warning and returns False.
    ''' </summary>
    Private Function ConsentiMovimMag() As Boolean

        If Len2(txtIDArticolo.Text) = 0 Then
            MessageBoxAutoClose.Show("Funzione disponibile dopo la registrazione del prodotto", "attenzione")
            Return False
        End If
        If idTipologiaArt() = 5 Then
            MessageBoxAutoClose.Show("Funzione non disponibile per la tipologia di articolo selezionata", "attenzione")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Maps the type shown in the combo, after trimming, to a numeric code. Text not in the list
    ''' leaves the Integer result at its default of 0, the code of an article with stock.
    ''' </summary>
    Private Function idTipologiaArt() As Integer
        Select Case Trim(cmbTipologiaArticolo.Text)
            Case "Articolo con Magazzino"
                Return 0
            Case "Articolo Assemblato"
                Return 1
            Case "Articolo Con Lotti/Scadenze"
                Return 2
            Case "Articolo con Numero Seriale"
                Return 3
            Case "Articolo Taglie e Colori"
                Return 4
            Case "Articolo/Servizio Senza Magazzino"
                Return 5
        End Select

    End Function

    ''' <summary>
    ''' Opens the price-list names editor. The grid labels are refreshed afterwards only if the grid
    ''' has rows; RowCount compared with Nothing means compared with zero.
    ''' </summary>
    Private Sub btnCambiaNomiListini_Click(sender As Object, e As EventArgs) Handles btnCambiaNomiListini.Click
        AperturaForm.visDescrizioneListini()
        If dgListiniPrezzi.RowCount <> Nothing Then
            AggiornaNomiListiniInDatagrid()
        End If
    End Sub

    ''' <summary>
    ''' Opens the warehouses table, then reloads the warehouse combos, which can change their text,
    ''' so both texts are saved beforehand. The main warehouse text is always restored. The
    ''' associated warehouse takes the name of the warehouse picked in the table, or keeps its
    ''' previous text if none was picked.
    ''' </summary>
    Private Sub btnMagAssoc_Click(sender As Object, e As EventArgs) Handles btnMagAssoc.Click
        Try
            intElementoSel = Nothing
            Dim svScelta, svMagAssoc As String

            svScelta = cmbMagazzino.Text
            svMagAssoc = cmbMagAssociato.Text


            AperturaForm.visTabMagazzini()

            PopolaSceltaMagazzini()

            cmbMagazzino.Text = svScelta

            If intElementoSel = Nothing Or intElementoSel = 0 Then
                If Len2(svMagAssoc) = 0 Then
                    cmbMagAssociato.Text = Nothing
                Else
                    cmbMagAssociato.Text = svMagAssoc
                End If

            Else
                Dim sSql As String
                Dim MagAssoc As String


                ' The selected ID is used to look up the warehouse name, trimmed before display.
                sSql = "SELECT Magazzino FROM TabMagazzini WHERE IDMagazzino = '" & intElementoSel & "'"
                MagAssoc = Trim(cl.sqlScalar_str(sSql))

                cmbMagAssociato.Text = MagAssoc

            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
