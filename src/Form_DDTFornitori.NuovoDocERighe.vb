Partial Public Class Form_DDTFornitori
    Inherits System.Windows.Forms.Form

    Private Sub btnNoteDoc_Click(sender As Object, e As EventArgs) Handles btnNoteDoc.Click

        Try
            ' Reset to 0 before the dialog, so a 0 afterwards means no note was picked.
            intElementoSel = 0

            Dim strDescr1 As String

            strDescr1 = Trim$(txtNoteGeneriche.Text)

            DlgNoteDocumenti.ShowDialog()

            ' With nothing picked, the trimmed text typed before the dialog is put back; an empty
            ' string becomes vbNullString.
            If intElementoSel = 0 Or intElementoSel = 0 Then
                If Len2(strDescr1) = 0 Then
                    txtNoteGeneriche.Text = vbNullString
                Else
                    txtNoteGeneriche.Text = strDescr1
                End If
            Else
                ' A note was picked, so its text is loaded by id and replaces the current notes.
                Dim strNote As String = SQL_FiltraInTabNoteDocumento(intElementoSel)
                txtNoteGeneriche.Text = Trim$(strNote)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try


    End Sub

    Private Sub btnNotePièDiPagina_Click(sender As Object, e As EventArgs) Handles btnNotePièDiPagina.Click


        Try
            intElementoSel = 0

            Dim strDescr1 As String

            strDescr1 = cmbNotePieDiPagina.Text

            DlgNotePieDiPagina.ShowDialog()

            ' Reloads the combo after the dialog, so a note added or chosen there can be matched
            ' by SelectedValue below.
            PopolaNotePièDiPagina()

            ' Repopulating can change the combo text, so the earlier text is restored when nothing
            ' was picked.
            If intElementoSel = 0 Or intElementoSel = 0 Then
                If Len2(strDescr1) = 0 Then
                    cmbNotePieDiPagina.Text = vbNullString
                Else
                    cmbNotePieDiPagina.Text = strDescr1
                End If
            Else
                cmbNotePieDiPagina.SelectedValue = intElementoSel
            End If

        Catch ex As Exception

        End Try
    End Sub


    Private Sub btnNuovo_Click(sender As Object, e As EventArgs) Handles btnNuovo.Click
        ' Confirmation is only asked for a document already started with rows in it. In every
        ' other case a new document starts straight away.
        If Registra = True Then

            '*** CONTROLLA SE CI SONO RIGHE NEL DATAGRID


            If dgDettagli.Rows.Count > 0 Then
                If MessageBox.Show("Attenzione documento non salvato! Vuoi annullare il documento in corso?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) _
           = DialogResult.Yes Then

                    Call NuovoDocumento()

                End If
            Else
                Call NuovoDocumento()
            End If

        Else

            Call NuovoDocumento()

        End If

    End Sub

    ''' <summary>
    ''' Starts a fresh document. It marks it as to be registered, empties the article collection and
    ''' fields, then asks for the next number. Because the number depends on the current cmbNr2
    ''' prefix, that prefix must be chosen before calling.
    ''' </summary>
    Public Sub NuovoDocumento()

        Registra = True
        btnRegistra.Text = "Registra"

        '** CANCELLO LE VARIABILI 
        CollectionArtInDoc.Clear()


        PulisciCampi()

        Dim strPrefisso As String

        ' A blank prefix is sent as an empty string, otherwise the trimmed prefix text.
        If Len2(cmbNr2.Text) = 0 Then
            strPrefisso = ""
        Else
            strPrefisso = Trim$(cmbNr2.Text)
        End If

        txtNumDoc.Text = SQL_NuovoNumeroDoc(intAnnoDocumento, strPrefisso, intTipoDocumento)

        txtNomInModifica.Focus()

        '** SVUOTO LA DATA TABLE DEI LISTINI
        DTListini.Rows.Clear()

    End Sub
    ''' <summary>
    ''' Prices are normalised first so the net and VAT-inclusive boxes agree before the row is
    ''' added.
    ''' </summary>
    Private Sub btnAggiungiAlDoc_Click(sender As Object, e As EventArgs) Handles btnAggiungiAlDoc.Click

        '*** VARIABILI PER INSERIMENTO PREZZI MANUALI
        Call ValorizzaVariabiliPrzManuali()

        '*** AGGIUNGI DA PANNELLO RAPIDO
        Call AggiungiDaPannelloInsRapido()

        txtDescrArticolo.Focus()

    End Sub
    ''' <summary>
    ''' Makes the net and VAT-inclusive price boxes consistent. It first picks a VAT code, then
    ''' derives one price from the other depending on opzInsPrzIvato.
    ''' </summary>
    Public Sub ValorizzaVariabiliPrzManuali()

        '** Prelevo le variabili x inserimento prezzi manuali
        Dim valPrezzo4Dec As Decimal
        Dim valPrezzoIvato As Decimal
        Dim intIDArt_textbox As Integer
        Dim intIvaPredefinita As Integer

        Dim intIDListinoSelz As Integer
        Dim bitIVAPredefinita As Boolean

        Dim ObjUltPrezzo As ClassUltimoPrezzo

        ' An empty article id becomes 0.
        If Len2(txtIDArticolo.Text) = 0 Then
            intIDArt_textbox = 0
        Else
            intIDArt_textbox = txtIDArticolo.Text
        End If

        intIDListinoSelz = DbInteger(cmbListino.SelectedValue)

        '** VERIFICO OVE STABILITAL'IVA
        bitIVAPredefinita = cl.sqlScalar_bit("SELECT SelezionataIVA FROM ANAGRAFICA WHERE IDAnagrafica = '" & intIDCliente & "'")

        ' When the registry flag is set, the default VAT comes from the registry of intIDCliente.
        ' Otherwise it is read from the document options through ClassUltimoPrezzo.
        If bitIVAPredefinita = True Then

            '*** PRELEVO L'IVA PREDEFINITA
            intIvaPredefinita = SQL_IvaPredefinitaCliente(intIDCliente)

        Else
            '** PRELEVO IVA PREDEFINITA DA ULTIMO PREZZO
            ObjUltPrezzo = New ClassUltimoPrezzo

            With ObjUltPrezzo
                .IntTipoDocumento = intTipoDocumento
                ' The supplier id from the text box is given as both customer and supplier id.
                .IntIDCliente = DbInteger(txtIDFornitore.Text)
                .IntIDFornitore = DbInteger(txtIDFornitore.Text)
                .IntIDArticolo = intIDArt_textbox
                .BitIVAPredefinita = bitIVAPredefinita
                .IntIDListino = intIDListinoSelz

            End With

            Call ObjUltPrezzo.RecuperaValoreIdCodIvaDaOpzDocumenti(intTipoDocumento)

            intIvaPredefinita = ObjUltPrezzo.IntIDCIva

        End If


        ' When prices are typed VAT-inclusive, the net price is obtained by removing VAT.
        ' txtPrz4Dec keeps the unrounded value and txtPrezzo shows it rounded to SQL_intNumDecPrz
        ' decimals.
        If opzInsPrzIvato.Checked = True Then

            If Len2(txtPrezzoIvato.Text) = 0 Then
                valPrezzoIvato = 0
            Else
                valPrezzoIvato = DbDecimal(txtPrezzoIvato.Text)
            End If

            txtPrz4Dec.Text = scorporoIVA(valPrezzoIvato, intIvaPredefinita)
            txtPrezzo.Text = FormatNumber(txtPrz4Dec.Text, SQL_intNumDecPrz, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

        Else

            ' When net prices are typed, the net value is copied to txtPrz4Dec and the
            ' VAT-inclusive box is computed by adding VAT to it.
            If Len2(txtPrezzo.Text) = 0 Then
                valPrezzo4Dec = 0
            Else
                valPrezzo4Dec = txtPrezzo.Text
            End If

            txtPrz4Dec.Text = valPrezzo4Dec

            txtPrezzoIvato.Text = FormatNumber(CalcoloIVA(txtPrz4Dec.Text, intIvaPredefinita), SQL_intNumDecPrz, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

        End If

        ' The box values are stored in the form fields so later steps read numbers rather than
        ' text. Empty boxes give 0.
        If Len2(txtPrz4Dec.Text) = 0 Then
            valPrz4decManuale_textBox = 0
        Else
            valPrz4decManuale_textBox = DbDecimal(txtPrz4Dec.Text)
        End If

        If Len2(txtPrezzoIvato.Text) = 0 Then
            valPrzManualeIvato = 0
        Else
            valPrzManualeIvato = DbDecimal(txtPrezzoIvato.Text)
        End If

    End Sub

    ''' <summary>
    ''' Adds the article from the quick-entry panel. It requires a supplier, a description and an
    ''' article id, hands quantity and warehouse to VerificaTipologiaArt, then resets the panel for
    ''' the next entry.
    ''' </summary>
    Public Sub AggiungiDaPannelloInsRapido()

        If VerificaInserimentoFornitore() = False Then Exit Sub

        insPrzManuale = True

        If Len2(txtDescrArticolo.Text) = 0 Then
            MessageBoxAutoClose.Show("Inserire la descrizione!", "attenzione")
            txtDescrArticolo.Focus()
            insPrzManuale = False
            Exit Sub
        End If

        ' A description alone is not enough: the id is only filled when the article is picked from
        ' the drop-down list.
        If Len2(txtIDArticolo.Text) = 0 Then
            MessageBoxAutoClose.Show("Articolo non caricato correttamente, Provare a selezionarlo dall'elenco a discesa!", "attenzione")
            txtDescrArticolo.Focus()
            insPrzManuale = False
            Exit Sub
        End If


        Dim QtaSingle As Single
        Dim QtaDecimal As Decimal

        Dim intIDMag As Integer
        intIDMag = cmbMagazzino.SelectedValue

        '** VERIFICA SE E' PRESENTE LA QUANTITA
        If Len2(txtQta.Text) = 0 Then
            QtaSingle = 0
        Else
            QtaDecimal = DbDecimal(txtQta.Text)
            QtaSingle = QtaDecimal

        End If


        intIDArticolo = DbInteger(txtIDArticolo.Text)

        VerificaTipologiaArt(intIDArticolo, intIDMag, QtaSingle)

        txtCodArticolo.Text = vbNullString
        txtCodMultiplo.Text = vbNullString

        bitAvviaFiltro = False

        txtDescrArticolo.Text = vbNullString
        txtIDArticolo.Text = vbNullString

        ' After insertion the prices go back to zero and the quantity to 1, so the next row starts
        ' from defaults.
        txtPrz4Dec.Text = FormatNumber(0, 4)

        txtPrezzo.Text = FormatNumber(0, SQL_intNumDecPrz)
        txtPrezzoIvato.Text = FormatNumber(0, SQL_intNumDecPrz)


        txtQta.Text = "1"

        txtDescrArticolo.Focus()

        insPrzManuale = False

        bitAvviaFiltro = True

        Dim IntIDMagPredef As Integer

        IntIDMagPredef = cl._sqlScalar_int("SELECT IDMagazzinoPredef FROM TAB_PARAMETRI", Nothing)

        ' The warehouse returns to the configured default; when the parameter is 0, it returns to
        ' warehouse 1.
        If Not IntIDMagPredef = 0 Then cmbMagazzino.SelectedValue = IntIDMagPredef Else cmbMagazzino.SelectedValue = 1

    End Sub

    Public Sub SelezionaRigaInserita(intIDIndice As Integer)

        ' Making the description cell current moves to that row, so CurrentRow.Selected then
        ' highlights the whole row.
        dgDettagli.CurrentCell = dgDettagli.Item(nCol_Descrizione, intIDIndice)
        dgDettagli.Item(nCol_Descrizione, intIDIndice).Selected = True
        dgDettagli.CurrentRow.Selected = True

    End Sub


    Private Sub btnArticoli_Click(sender As Object, e As EventArgs) Handles btnArticoli.Click
        Call InserisciArticoli()
    End Sub

    Public Sub InserisciArticoli()

        If VerificaInserimentoFornitore() = False Then Exit Sub

        Dim intIDListinoSelz As Integer

        ' Only document type 17 sends the selected price list to the article picker; other types
        ' send 0.
        If intTipoDocumento = 17 Then
            intIDListinoSelz = DbInteger(cmbListino.SelectedValue)
        Else
            intIDListinoSelz = 0
        End If


        '*** PULISCO LA COLECTION PER RIPARTIRE CON GLI ARTICOLI DA
        ' VISUALIZZARE NEL DATAGRID
        CollectionArtInDoc.Clear()

        Call visArtInSelArt(Me, intTipoDocumento, opzInsPrzIvato.Checked, intIDListinoSelz, Nothing, Nothing)

        btnArticoli.Focus()

    End Sub

    Public Sub InsArticoloSelezionato(QtaInsArticolo As Single, intIDMag As Integer, intIDArt As Integer)

        intIDArticolo = intIDArt

        ' An id of 0 means no article was chosen, so nothing is added.
        If intIDArticolo = 0 Or intIDArticolo = 0 Then Exit Sub

        Call VerificaTipologiaArt(intIDArticolo, intIDMag, QtaInsArticolo)

    End Sub

    Public Sub AggiornaDataGrid(QtaInsArticolo As Single, intIDMag As Integer, intIDArt As Integer)

        intIDArticolo = intIDArt

        If intIDArticolo = 0 Or intIDArticolo = 0 Then Exit Sub

        ' With an empty collection only the single article passed in is added. Otherwise every id
        ' in CollectionArtInDoc is added with the same quantity and warehouse.
        If CollectionArtInDoc.Count = 0 Then
            Call VerificaTipologiaArt(intIDArticolo, intIDMag, QtaInsArticolo)
            Exit Sub
        End If


        ' The loop variable is the intIDArticolo field, so each id overwrites it in turn.
        For Each intIDArticolo In CollectionArtInDoc

            Call VerificaTipologiaArt(intIDArticolo, intIDMag, QtaInsArticolo)

        Next

    End Sub

    Private Sub btnElimina_Click(sender As Object, e As EventArgs) Handles btnElimina.Click
        EliminaRiga()
    End Sub
    Public Sub EliminaRiga()
        Try

            ' An empty grid has no current cell, so the method stops before reading RowIndex.
            If dgDettagli.RowCount = 0 Then Exit Sub

            If dgDettagli.CurrentCell Is Nothing Then
                MessageBoxAutoClose.Show("Riga non selezionata", "Attenzione")
                Exit Sub
            End If

            ' The row to delete is the one holding the current cell; its description cell is then
            ' selected to highlight the row before asking.
            Dim Y = dgDettagli.CurrentCell.RowIndex()

            dgDettagli.Item(nCol_Descrizione, Y).Selected = True
            dgDettagli.CurrentRow.Selected = True

            If Not dgDettagli.CurrentRow.Selected Then
                MessageBoxAutoClose.Show("Riga non selezionata", "Attenzione")
                Exit Sub
            End If

            If MessageBox.Show("Vuoi eliminare la riga selezionata?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) _
    = DialogResult.Yes Then

                ' Totals are recalculated right after removal so they match the remaining rows.
                dgDettagli.Rows.RemoveAt(Y)

                CalcoloTotali()

            End If

        Catch ex As Exception

        End Try
    End Sub
    Private Sub LinkAnnulla_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)

        Try

            ' Clears the supplier id and both supplier boxes, which leaves the document without a
            ' supplier.
            intIDFornitore = 0
            txtNomInModifica.Text = vbNullString
            Call PulisciCampiFornitore()
        Catch ex As Exception

        End Try

    End Sub

    Public Sub PulisciCampiFornitore()
        txtIDFornitore.Text = vbNullString
        txtNomInModifica.Text = vbNullString
    End Sub

    Private Sub btnInsServizi_Click(sender As Object, e As EventArgs)

        If VerificaInserimentoFornitore() = False Then Exit Sub

        Dim intIDBolla As Integer

        ' An empty document id is sent as 0.
        If len2(txtIDBolla.Text) = 0 Then
            intIDBolla = 0
        Else
            intIDBolla = DbInteger(txtIDBolla.Text)
        End If


        ' Opens the service list for this document in cost mode, passing the form name and
        ' document date.
        visElencoServizi(Me, intIDBolla, intTipoDocumento, "Costo", Me.Name, DataDocumento, "")

    End Sub


    Private Sub btnSpeseC_Click(sender As Object, e As EventArgs) Handles btnSpeseC.Click

        If VerificaInserimentoFornitore() = False Then Exit Sub

        Dim intIDBolla As Integer

        If len2(txtIDBolla.Text) = 0 Then
            intIDBolla = 0
        Else
            intIDBolla = DbInteger(txtIDBolla.Text)
        End If

        ' The form is set as owner and the add-to-document button is shown before the dialog
        ' opens. DocAttivo receives id, type and date before ShowDialog, since the dialog is
        ' modal.
        Dim frmSpeseC As New Form_SpeseCalcolate
        With frmSpeseC
            .Owner = Me
            .btnAggiungiInDoc.Visible = True
            .DocAttivo(intIDBolla, intTipoDocumento, DataDocumento)
            .ShowDialog()

        End With

    End Sub

    ''' <summary>
    ''' Sorts a Collection ascending in place. It copies items into a one-based array (slot 0
    ''' unused), sorts with nested exchange loops, then rebuilds the collection. For example,
    ''' {3,1,2} becomes the array 1,2,3, and three rounds of remove-first/append leave {1,2,3}.
    ''' </summary>
    Public Sub OrdinaCollection(ByRef COLLDAORDINARE As Collection)

        Dim argArray As Object()
        ReDim argArray(COLLDAORDINARE.Count)

        '*** EFFETTUA IL TRAVASO DALLA COLL ALL'ARRAY

        Dim o As Object
        Dim lngCont As Integer

        Dim lngUBound As Integer

        Dim lngCont2 As Integer

        For lngCont = 1 To COLLDAORDINARE.Count
            argArray(lngCont) = COLLDAORDINARE(lngCont)
        Next

        ' The outer loop stops at the second-to-last slot because the inner loop always compares
        ' with later slots.
        lngUBound = UBound(argArray) - 1


        ''' ORDINA L'ARRAY
        For lngCont = 1 To lngUBound
            For lngCont2 = lngCont + 1 To UBound(argArray)
                ' The comparison on Object values is late-bound, so items must be mutually
                ' comparable, for example all numbers.
                If argArray(lngCont2) < argArray(lngCont) Then
                    o = argArray(lngCont)
                    argArray(lngCont) = argArray(lngCont2)
                    argArray(lngCont2) = o
                End If
            Next
        Next

        ''' REVERSA L'ARRAY NELLA COLL

        For lngCont = 1 To UBound(argArray)
            ' Each round removes the current first original item and appends one sorted item.
            ' After Count rounds only the sorted items remain.
            COLLDAORDINARE.Remove(1)
            COLLDAORDINARE.Add(argArray(lngCont))
        Next

    End Sub


    Private Sub btnPagamento_Click(sender As Object, e As EventArgs) Handles btnPagamento.Click

        Try
            intElementoSel = 0

            Dim strDescr1 As String

            strDescr1 = cmbPagamento.Text

            ' Same pattern as the notes buttons: the list is reloaded after the dialog, then
            ' either the earlier text is restored or the chosen id is selected.
            visModPagamento(Me)

            PopolaModPagamenti()

            If intElementoSel = 0 Or intElementoSel = 0 Then
                If Len2(strDescr1) = 0 Then
                    cmbPagamento.Text = vbNullString
                Else
                    cmbPagamento.Text = strDescr1
                End If
            Else
                cmbPagamento.SelectedValue = intElementoSel
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnRicalcolaScadenza_Click(sender As Object, e As EventArgs) Handles btnRicalcolaScadenza.Click

        ' Recomputes payment due dates on request only; changing the payment combo alone does not
        ' trigger it.
        RicalcolaSaldoPagamenti()

    End Sub

End Class
