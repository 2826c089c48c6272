Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Drawing.Color
Imports System.Drawing.Imaging
Imports VB = Microsoft.VisualBasic
Imports Saraff.Twain
Imports Zen.Barcode

Partial Public Class Form_Articoli
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passes the chosen item to the form that owns this screen. intTipoDocAttivo picks which form
    ''' type Me.Owner is cast to, so the owner must really be that type or CType throws
    ''' InvalidCastException. Each branch calls AggiornaDataGrid with the quantity, warehouse ID and
    ''' item ID in that order. Type 18, and any value not listed, does nothing.
    ''' </summary>
    Public Sub AggiungiInDoc(ByVal intIDMag As Integer, ByVal QtàArticolo As Single, ByVal intIDArticolo As Integer)

        If intTipoDocAttivo = 1 Then
            'Preventivi
            CType(Me.Owner, Form_Documenti).txtDescrArticolo.Text = Nothing
            ' The owner's description box is cleared before the grid update, so the search text
            ' left in the document does not stay next to the added row.
            CType(Me.Owner, Form_Documenti).AggiornaDataGrid(QtàArticolo, intIDMag, intIDArticolo)

        ElseIf intTipoDocAttivo = 2 Or intTipoDocAttivo = 7 Or intTipoDocAttivo = 9 Then
            'Fatture accompagnatorie
            If VerificaFormAperto("Form_Documenti") = True Then
                ' Only types 2, 7 and 9 check first that Form_Documenti is open; if it is not,
                ' nothing is added.
                CType(Me.Owner, Form_Documenti).txtDescrArticolo.Text = Nothing
                CType(Me.Owner, Form_Documenti).AggiornaDataGrid(QtàArticolo, intIDMag, intIDArticolo)
                ' Runs only in this branch, after the row has been added, so
                ' InserisciRateInCollection works on the grid that already holds the new item.
                CType(Me.Owner, Form_Documenti).InserisciRateInCollection(False, False)
            End If

        ElseIf intTipoDocAttivo = 12 Then
            'Fatture Differite
            CType(Me.Owner, Form_Documenti).txtDescrArticolo.Text = Nothing
            CType(Me.Owner, Form_Documenti).AggiornaDataGrid(QtàArticolo, intIDMag, intIDArticolo)

        ElseIf intTipoDocAttivo = 5 Then
            'Ordini
            CType(Me.Owner, Form_Documenti).txtDescrArticolo.Text = Nothing
            CType(Me.Owner, Form_Documenti).AggiornaDataGrid(QtàArticolo, intIDMag, intIDArticolo)

        ElseIf intTipoDocAttivo = 6 Then
            'Note di credito
            CType(Me.Owner, Form_Documenti).txtDescrArticolo.Text = Nothing
            CType(Me.Owner, Form_Documenti).AggiornaDataGrid(QtàArticolo, intIDMag, intIDArticolo)
        ElseIf intTipoDocAttivo = 10 Then
            ' Type 10 sends the item to Form_FattCaricoMagazzino instead of Form_Documenti, with
            ' the same clear-then-add order.
            CType(Me.Owner, Form_FattCaricoMagazzino).txtDescrArticolo.Text = Nothing
            CType(Me.Owner, Form_FattCaricoMagazzino).AggiornaDataGrid(QtàArticolo, intIDMag, intIDArticolo)
        ElseIf intTipoDocAttivo = 11 Then
            ' Type 11 goes to Form_DDTFornitori, again clearing its description box before adding
            ' the row.
            CType(Me.Owner, Form_DDTFornitori).txtDescrArticolo.Text = Nothing
            CType(Me.Owner, Form_DDTFornitori).AggiornaDataGrid(QtàArticolo, intIDMag, intIDArticolo)

        ElseIf intTipoDocAttivo = 4 Then
            CType(Me.Owner, Form_Documenti).txtDescrArticolo.Text = Nothing
            CType(Me.Owner, Form_Documenti).AggiornaDataGrid(QtàArticolo, intIDMag, intIDArticolo)

        ElseIf intTipoDocAttivo = 8 Then
            ' For type 8 the owner is VBTouch_Screen, and only AggiornaDataGrid is called; no
            ' description box is cleared.
            CType(Me.Owner, VBTouch_Screen).AggiornaDataGrid(QtàArticolo, intIDMag, intIDArticolo)
        ElseIf intTipoDocAttivo = 16 Then
            'Lavorazioni nettuno
            CType(Me.Owner, FormSkIntervento).txtDescrArticolo.Text = Nothing
            ' Type 16 adds the row to FormSkIntervento after clearing its description box.
            CType(Me.Owner, FormSkIntervento).AggiornaDataGrid(QtàArticolo, intIDMag, intIDArticolo)

        ElseIf intTipoDocAttivo = 18 Then
            'ordini clienti

        End If
    End Sub
    ''' <summary>
    ''' Acts only when the cover path box has text. In a VB string comparison Nothing equals "", so
    ''' an empty box also skips the prompt.
    ''' </summary>
    Private Sub btnDelImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelImage.Click
        If txtPathFIleImmagine_Cover.Text <> Nothing Then

            If MessageBox.Show("Eliminare l'immagine  di riferimento?", "Eliminazione immagine Articolo ", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                ' Clears the stored attachment path and the two text boxes, and unloads the
                ' picture box; the shown code deletes no file on disk.
                str_PathFileAllegato = Nothing

                txtPathFIleImmagine_Cover.Text = Nothing
                txtNomeFileImmagine_Cover.Text = Nothing
                pbFotoArt.ImageLocation = Nothing
                ' Refresh redraws the picture box at once, so the old image disappears without
                ' waiting for another repaint.
                pbFotoArt.Refresh()

            End If
        End If

    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only when attached to an event with AddHandler. The three
    ''' guards stop it when there is no location row to delete: an empty ID, the ID "0", or an empty
    ''' description.
    ''' </summary>
    Private Sub LinkLabelAnnullaUbicazione_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)

        If Len2(txtIDUbicazioneArt.Text) = 0 Then Exit Sub
        If txtIDUbicazioneArt.Text = "0" Then Exit Sub
        If Len2(txtUbicazione.Text) = 0 Then Exit Sub

        '''''''definizione di variabile'''''''
        Dim intIDUbicazioneArticolo As Integer
        Dim strRisposta As String
        Dim strSql As String

        ' The dialog result is turned into a string, and the constants below go through the same
        ' CStr conversion, so the two sides are compared in the same form.
        strRisposta = CStr(MessageBox.Show("Vuoi cancellare l'ubicazione per il magazzino corrente " & cmbMagazzino.Text & "?", "Conferma eliminazione voce", MessageBoxButtons.YesNo))
        If strRisposta = CStr(System.Windows.Forms.DialogResult.Yes) Then
            intIDUbicazioneArticolo = System.Convert.ToInt32(txtIDUbicazioneArt.Text)
            ' The delete uses only the location row ID held in txtIDUbicazioneArt. The warehouse
            ' name in the prompt is shown for confirmation only and is not part of the WHERE
            ' clause.
            cl.UpdateQuery("DELETE FROM TabUbicazioneArticolo WHERE ID ='" & intIDUbicazioneArticolo & "'")

            ' Clearing both boxes makes the guards above block a second delete of the same row.
            txtIDUbicazioneArt.Text = Nothing
            txtUbicazione.Text = Nothing

        ElseIf strRisposta = CStr(System.Windows.Forms.DialogResult.No) Then
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Opens the location editor for the current item. The item must already be saved
    ''' (intIDArticolo not 0), because location rows are keyed by item ID.
    ''' </summary>
    Private Sub btnUbicazioni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUbicazioni.Click
        Dim errore As Exception
        If intIDArticolo = 0 Then
            MessageBoxAutoClose.Show("Registrare prima l'articolo", "attenzione")
            Exit Sub
        End If

        Try
            Dim intCodMag As Integer

            ' An empty warehouse combo passes warehouse code 0. Otherwise its SelectedValue is
            ' used, and a value that cannot convert to Integer ends up in the Catch below.
            If Len2(cmbMagazzino.Text) = 0 Then
                intCodMag = 0
            Else
                intCodMag = CType(cmbMagazzino.SelectedValue, Integer)
            End If
            ' Me is passed as the owner, so the location form can call back into this form, for
            ' example FiltraUbicazione.
            AperturaForm.visUbicazione(Me, intCodMag, intIDArticolo)
            intElementoSel = 0
        Catch errore

            ' Any error from reading the combo or opening the form is shown in an auto-closing box
            ' and does not propagate.
            MessageBoxAutoClose.Show(errore.Message, "Attenzione")
        End Try

    End Sub

    ''' <summary>
    ''' Shows the location of item intIDArt in the warehouse held in _intIDMagazzino, not the one
    ''' selected in the combo. Both boxes are cleared first, so an item with no location row ends
    ''' with empty boxes and no ID to delete.
    ''' </summary>
    Public Sub FiltraUbicazione(ByVal intIDArt As Integer)

        txtIDUbicazioneArt.Text = Nothing
        txtUbicazione.Text = Nothing

        ' The INNER JOIN drops location rows that have no matching TabUbicazioneVoci entry. The
        ' LEFT JOIN keeps rows that have no position, returning a null DescrizionePosizione.
        Dim strSql As String = "" & _
                                "SELECT " & _
                                "TabUbicazioneArticolo.ID, " & _
                                "TabUbicazioneArticolo.IDMagazzino, " & _
                                "TabUbicazioneArticolo.IDArticolo, " & _
                                "TabUbicazioneArticolo.IDUbicazione, " & _
                                "TabUbicazioneArticolo.IDPosizione," & _
                                "TabUbicazioneVoci.Descrizione, " & _
                                "TabPosizioneArticolo.DescrizionePosizione " & _
                                "FROM  TabUbicazioneArticolo " & _
                                "INNER JOIN TabUbicazioneVoci ON TabUbicazioneArticolo.IDUbicazione = TabUbicazioneVoci.IDUbicazione " & _
                                "LEFT OUTER JOIN TabPosizioneArticolo ON TabUbicazioneArticolo.IDPosizione = TabPosizioneArticolo.IDPosizione " & _
                                "WHERE " & _
                                "(TabUbicazioneArticolo.IDArticolo = '" & intIDArt & "') AND " & _
                                "(TabUbicazioneArticolo.IDMagazzino = '" & _intIDMagazzino & "') "

        Dim ds As New DataSet
        ds = cl._DataSet(strSql, "TabUbicazioneArticolo")

        Dim strPosizione As String
        Dim strUbicazione As String

        ' With several rows the loop overwrites on each pass, so the ID and text shown are always
        ' those of the last row returned.
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            txtIDUbicazioneArt.Text = ds.Tables(0).Rows(i).Item("ID")
            strUbicazione = ds.Tables(0).Rows(i).Item("Descrizione").ToString

            ' The position description is read only when the row's IDUbicazione is neither DBNull
            ' nor 0; otherwise the position part stays empty.
            If ds.Tables(0).Rows(i).Item("IDUbicazione") Is DBNull.Value OrElse ds.Tables(0).Rows(i).Item("IDUbicazione") = 0 Then
                strPosizione = ""
            Else
                strPosizione = ds.Tables(0).Rows(i).Item("DescrizionePosizione").ToString
            End If

        Next

        ' The position is appended after a separator. Location "Scaffale A" with position "Ripiano
        ' 2" shows "Scaffale A -> Ripiano 2", and without a position just "Scaffale A".
        If Len2(strPosizione) > 0 Then strPosizione = " -> " & strPosizione
        txtUbicazione.Text = strUbicazione & strPosizione

    End Sub

    ''' <summary>
    ''' Turns the trimmed combo text into an item type code from 0 to 5. It is the inverse of
    ''' _RicavaNomeTipologiaArt, for example "Articolo con Numero Seriale" gives 3. The return type
    ''' is Object, and text matching no case returns Nothing.
    ''' </summary>
    Public Function _RicavaIDTipologiart()
        Dim xResult
        Select Case Trim(cmbTipologiaArticolo.Text)
            Case "Articolo con Magazzino"
                xResult = 0
            Case "Articolo Assemblato"
                xResult = 1
            Case "Articolo Con Lotti/Scadenze"
                xResult = 2
            Case "Articolo con Numero Seriale"
                xResult = 3
            Case "Articolo Taglie e Colori"
                xResult = 4
            Case "Articolo/Servizio Senza Magazzino"
                xResult = 5
        End Select
        Return xResult
    End Function


    ''' <summary>
    ''' Turns a type code back into the label used by the combo, so _RicavaIDTipologiart(label)
    ''' gives the same code back. Codes outside 0 to 5 match no case and return Nothing.
    ''' </summary>
    Public Function _RicavaNomeTipologiaArt(ByVal intIDTipologiaArt As Integer) As String
        Select Case intIDTipologiaArt
            Case 0
                Return "Articolo con Magazzino"
            Case 1
                Return "Articolo Assemblato"
            Case 2
                Return "Articolo Con Lotti/Scadenze"
            Case 3
                Return "Articolo con Numero Seriale"
            Case 4
                Return "Articolo Taglie e Colori"
            Case 5
                Return "Articolo/Servizio Senza Magazzino"
        End Select
    End Function

    ''' <summary>
    ''' Runs on a background thread. It reads the last barcode counter, adds one and stores the
    ''' barcode built from it in _BarcodeGenerato, which RunWorkerCompleted then copies into
    ''' txtBarcode on the UI thread.
    ''' </summary>
    Private Sub BckWorker_AutoGeneraBarcode_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BckWorker_AutoGeneraBarcode.DoWork
        Dim strSql As String

        BckWorker_AutoGeneraBarcode.WorkerSupportsCancellation = True
        ' Cancellation is checked only once, before any database work; once the query has started
        ' the run goes to the end.
        If BckWorker_AutoGeneraBarcode.CancellationPending Then
            e.Cancel = True
            ProgressBar1.BeginInvoke(New MethodInvoker(Sub() ProgressBar1.Value = 0))

            Exit Sub
        End If

        '****la proprieta LastCountBarcode la include anche dentro alla funzione AutoGeneraBarcode
        strSql = "SELECT LastCountBarcode FROM TAB_PARAMETRI"
        ' If TAB_PARAMETRI holds 41, then 42 is passed to AutoGeneraBarcode.
        intLastCountBarcode = cl._sqlScalar_intAllDB(strSql) + 1

        _BarcodeGenerato = AutoGeneraBarcode(intLastCountBarcode)

    End Sub

    ''' <summary>
    ''' Runs on the UI thread after DoWork, so writing to txtBarcode here needs no Invoke. It also
    ''' runs after a cancelled pass, writing whatever _BarcodeGenerato already held.
    ''' </summary>
    Private Sub BckWorker_AutoGeneraBarcode_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BckWorker_AutoGeneraBarcode.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            MessageBoxAutoClose.Show(e.Error.Message, "Attenzione")
            Exit Sub
        End If
        txtBarcode.Text = _BarcodeGenerato
    End Sub

    ''' <summary>
    ''' Lets only numeric discount input into the box. Digits, backspace (8), code 24, '.' and ','
    ''' pass; any other key is replaced by Chr(0), which the box ignores. A '.' becomes ',' (44), so
    ''' typing "1.5" gives "1,5".
    ''' </summary>
    Private Sub txtSc3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSc3.KeyPress
        Dim Codice As Short
        Codice = Asc(e.KeyChar)
        If ((Codice < 48 And Codice <> 24 And Codice <> 8) And e.KeyChar <> "." And e.KeyChar <> ",") Then
            Codice = 0
        ElseIf (Codice > 57) Then
            Codice = 0
        End If
        If e.KeyChar = "." Then
            Codice = 44
        End If
        ' A comma is refused as the first character, so a value always starts with a digit.
        If txtSc3.TextLength = 0 And Codice = 44 Then
            Codice = 0
        End If
        ' A second comma is dropped when one is already in the text, so "1,5" cannot become
        ' "1,5,".
        If Codice = 44 And txtSc3.Text.IndexOf(",") >= 0 Then
            Codice = 0
        End If
        e.KeyChar = Chr(Codice)
    End Sub

    ''' <summary>
    ''' Same filter as txtSc3: digits, backspace, code 24 and a single comma, with '.' turned into
    ''' ','.
    ''' </summary>
    Private Sub txtSc1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSc1.KeyPress
        Dim Codice As Short
        Codice = Asc(e.KeyChar)
        If ((Codice < 48 And Codice <> 24 And Codice <> 8) And e.KeyChar <> "." And e.KeyChar <> ",") Then
            Codice = 0
        ElseIf (Codice > 57) Then
            Codice = 0
        End If
        If e.KeyChar = "." Then
            Codice = 44
        End If
        If txtSc1.TextLength = 0 And Codice = 44 Then
            Codice = 0
        End If
        If Codice = 44 And txtSc1.Text.IndexOf(",") >= 0 Then
            Codice = 0
        End If
        e.KeyChar = Chr(Codice)
    End Sub

    ''' <summary>
    ''' Same filter again for the second discount box; the three handlers must be kept alike by
    ''' hand.
    ''' </summary>
    Private Sub txtSc2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSc2.KeyPress
        Dim Codice As Short
        Codice = Asc(e.KeyChar)
        If ((Codice < 48 And Codice <> 24 And Codice <> 8) And e.KeyChar <> "." And e.KeyChar <> ",") Then
            Codice = 0
        ElseIf (Codice > 57) Then
            Codice = 0
        End If
        If e.KeyChar = "." Then
            Codice = 44
        End If
        If txtSc2.TextLength = 0 And Codice = 44 Then
            Codice = 0
        End If
        If Codice = 44 And txtSc2.Text.IndexOf(",") >= 0 Then
            Codice = 0
        End If
        e.KeyChar = Chr(Codice)
    End Sub

    ''' <summary>
    ''' The four opzED buttons act as one option group. The clicked button gets the blue highlight
    ''' with white text, the others go back to transparent with black text. The date panel shows
    ''' only for the date-range option, and the statistics are reloaded when an item is loaded.
    ''' </summary>
    Private Sub opzEDGiornoCorr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opzEDGiornoCorr.Click

        opzEDFinoAdOggi.BackColor = Color.Transparent
        opzEDFinoAdOggi.ForeColor = Color.Black

        ' The same RGB colour is used by all four handlers as the "selected" style; changing it in
        ' one place only would make the group look inconsistent.
        opzEDGiornoCorr.BackColor = Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        opzEDGiornoCorr.ForeColor = Color.White

        opzEDMeseCorrente.BackColor = Color.Transparent
        opzEDMeseCorrente.ForeColor = Color.Black

        opzEDCercaPerDate.BackColor = Color.Transparent
        opzEDCercaPerDate.ForeColor = Color.Black
        '**nascondo il panello delle date


        panED_DataRicerca.Visible = False

        '****analizzo se e una scheda da form apertura
        If Len2(txtIDArticolo.Text) <> 0 Then

            ' The check is on the text of txtIDArticolo, but the reload uses the intIDArticolo
            ' field, so the two must agree.
            FiltraRapportoVenditeAcqXIDArt(intIDArticolo)

        End If
    End Sub

    ''' <summary>
    ''' Picks the current-month option with the same styling rules, hides the date panel and reloads
    ''' the statistics.
    ''' </summary>
    Private Sub opzEDMeseCorrente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opzEDMeseCorrente.Click

        opzEDFinoAdOggi.BackColor = Color.Transparent
        opzEDFinoAdOggi.ForeColor = Color.Black

        opzEDGiornoCorr.BackColor = Color.Transparent
        opzEDGiornoCorr.ForeColor = Color.Black

        opzEDMeseCorrente.BackColor = Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        opzEDMeseCorrente.ForeColor = Color.White

        opzEDCercaPerDate.BackColor = Color.Transparent
        opzEDCercaPerDate.ForeColor = Color.Black
        '**nascondo il panello delle date

        panED_DataRicerca.Visible = False

        '****analizzo se e una scheda da form apertura
        If Len2(txtIDArticolo.Text) <> 0 Then

            FiltraRapportoVenditeAcqXIDArt(intIDArticolo)

        End If
    End Sub

    ''' <summary>
    ''' Only this option makes panED_DataRicerca visible, so the start and end pickers can be used.
    ''' </summary>
    Private Sub opzEDCercaPerDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opzEDCercaPerDate.Click

        opzEDFinoAdOggi.BackColor = Color.Transparent
        opzEDFinoAdOggi.ForeColor = Color.Black

        opzEDGiornoCorr.BackColor = Color.Transparent
        opzEDGiornoCorr.ForeColor = Color.Black

        opzEDMeseCorrente.BackColor = Color.Transparent
        opzEDMeseCorrente.ForeColor = Color.Black

        opzEDCercaPerDate.BackColor = Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        opzEDCercaPerDate.ForeColor = Color.White

        panED_DataRicerca.Visible = True

        '****analizzo se e una scheda da form apertura
        If Len2(txtIDArticolo.Text) <> 0 Then

            FiltraRapportoVenditeAcqXIDArt(intIDArticolo)

        End If

    End Sub

    ''' <summary>
    ''' Picks the up-to-today option, resets the other three, hides the date panel and reloads.
    ''' </summary>
    Private Sub opzEDFinoAdOggi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opzEDFinoAdOggi.Click

        opzEDFinoAdOggi.BackColor = Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        opzEDFinoAdOggi.ForeColor = Color.White

        opzEDGiornoCorr.BackColor = Color.Transparent
        opzEDGiornoCorr.ForeColor = Color.Black

        opzEDMeseCorrente.BackColor = Color.Transparent
        opzEDMeseCorrente.ForeColor = Color.Black

        opzEDCercaPerDate.BackColor = Color.Transparent
        opzEDCercaPerDate.ForeColor = Color.Black
        '**nascondo il panello delle date

        panED_DataRicerca.Visible = False

        '****analizzo se e una scheda da form apertura
        If Len2(txtIDArticolo.Text) <> 0 Then

            FiltraRapportoVenditeAcqXIDArt(intIDArticolo)

        End If
    End Sub


    ''' <summary>
    ''' Every change of the start date reloads the statistics while an item is loaded, even when the
    ''' date panel is hidden.
    ''' </summary>
    Private Sub ED_DataInizio_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ED_DataInizio.ValueChanged
        If Len2(txtIDArticolo.Text) <> 0 Then

            FiltraRapportoVenditeAcqXIDArt(intIDArticolo)

        End If
    End Sub

    ''' <summary>
    ''' Same reload for the end date. Moving both dates in a row runs the query twice.
    ''' </summary>
    Private Sub ED_DataFine_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ED_DataFine.ValueChanged
        If Len2(txtIDArticolo.Text) <> 0 Then
            FiltraRapportoVenditeAcqXIDArt(intIDArticolo)
        End If
    End Sub

    ''' <summary>
    ''' Loads each tab's data only the first time its header is clicked. Each CaricaDati method sets
    ''' its own counter to 1, and later clicks see the counter and skip the reload. The Click event
    ''' fires on mouse clicks on the headers, not when the tab changes by keyboard or in code.
    ''' </summary>
    Private Sub TabPanello_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPanello.Click

        If Len2(txtIDArticolo.Text) <> 0 Then
            Select Case TabPanello.SelectedTab.Name

                Case "TabBarcode"
                    If intNUmApertureSkTabBarcode < 1 Then
                        CaricaDatiDatiSk_TabBarcode()
                    End If

                Case "TabCostiScontiFornitore"
                    If intNUmApertureSkTabCosti < 1 Then
                        CaricaDatiDatiSk_TabCosti()
                    End If

                Case "TabStatistiche"
                    If intNUmApertureSkTabStatistiche < 1 Then
                        CaricaDatiDatiSk_TabStatistiche()
                    End If

                Case "TabSerialiLotti"
                    If intNUmApertureSkTabSerialiLotti < 1 Then
                        CaricaDatiDatiSk_TabSerialiLotti()
                    End If

                Case "TabProduzione"

                Case "TabTaglieEColori"
                    If intNUmApertureSkTabTaglieEColori < 1 Then
                        CaricaDatiSk_TabTaglieEColori()
                    End If

                Case "TabImmaginiProdotto"

                    If intNumAperturaSkImmaginiProdotto < 1 Then
                        ' The local intIDArticolo hides the form field, and CInt throws if the box
                        ' holds non-numeric text. The images tab reads the ID from the text box,
                        ' while the other tabs use the field.
                        Dim intIDArticolo As Integer = CInt(Me.txtIDArticolo.Text)
                        CaricaDatiSk_TabImmaginiProdotto(intIDArticolo)
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Public, so other code can load the barcode tab directly; setting the counter to 1 then stops
    ''' a later tab click from loading it again.
    ''' </summary>
    Public Sub CaricaDatiDatiSk_TabBarcode()

        '****carico i barcode sotto ogni articolo
        FiltraBarcodeAssociatiPerArticolo(intIDArticolo)

        '***variabile cha mi permette di tenere sotto controllo quante sk sono state caricate con dati, oltre a quella iniziale
        intNUmApertureSkTabBarcode = 1

    End Sub
    '==========================TabCosti==========================
    Public Sub CaricaDatiDatiSk_TabCosti()
        '****carico il listino acquisto_fornitore_iva
        FiltraIn_dgCostiFornitori()
        ' Runs after the supplier cost grid is filled and uses the same intIDArticolo field.
        InfoCostiArticoloMaxEMIn(intIDArticolo)

        '***variabile cha mi permette di tenere sotto controllo quante sk sono state caricate con dati, oltre a quella iniziale
        intNUmApertureSkTabCosti = 1

    End Sub
    '==========================Statistiche==========================
    Public Sub CaricaDatiDatiSk_TabStatistiche()

        '********analisi vendite Qta Vendita di un articolo filtrati sul gruppo
        FiltraRapportoVenditeAcqXIDArt(intIDArticolo)

        '***variabile cha mi permette di tenere sotto controllo quante sk sono state caricate con dati, oltre a quella iniziale
        intNUmApertureSkTabStatistiche = 1

    End Sub
    '==========================SERIALI-LOTTI==========================
    Public Sub CaricaDatiDatiSk_TabSerialiLotti()
        '********lotti o serialo qta vendita di un articolo filtrati sul gruppo
        Dim intIDTipologiaArt As Integer = cmbTipologiaArticolo.SelectedIndex
        ' The combo's SelectedIndex is passed as the item type code, which assumes the combo items
        ' are in the same order as codes 0 to 5 in _RicavaIDTipologiart. With nothing selected it
        ' passes -1.
        FiltraSerialiLottiXIDArticolo(intIDArticolo, intIDTipologiaArt)

        '***variabile cha mi permette di tenere sotto controllo quante sk sono state caricate con dati, oltre a quella iniziale
        intNUmApertureSkTabSerialiLotti = 1

    End Sub
    '==========================ARTICOLI ASSEMBLATI==========================
    Public Sub CaricaDatiDatiSk_TabProduzione()

        '**elencao gli articoli cl'articolo selezionato concorre a creare

        PopolaCmbMagArtComposti()
        ' The composite-item warehouse combo is filled before the grid is filtered for the item;
        ' the counter is then set like the others.
        FiltraArtAssemblXIDArticolo(intIDArticolo)

        '***variabile cha mi permette di tenere sotto controllo quante sk sono state caricate con dati, oltre a quella iniziale
        intNUmApertureSkTabProduzione = 1

    End Sub

    '==========================TABELLA CON I COLORI E LE TAGLIE==========================
    Public Sub CaricaDatiSk_TabTaglieEColori()
        ' Reads the size table ID stored on the item row and passes it with the item ID to
        ' PopolaDgTaglieEColori.
        Dim strSql As String = "SELECT IDTaglia FROM ARTICOLI WHERE IDArticolo ='" & intIDArticolo & "'"
        Dim intIDTaglia As Integer = cl._sqlScalar_int(strSql, Nothing)

        PopolaDgTaglieEColori(intIDArticolo, intIDTaglia)

        '***variabile cha mi permette di tenere sotto controllo quante sk sono state caricate con dati, oltre a quella iniziale
        intNUmApertureSkTabTaglieEColori = 1

    End Sub
    '==========================IMMAGINI PRODOTTO==========================
    Public Sub CaricaDatiSk_TabImmaginiProdotto(ByVal intIDArticolo As Integer)
        ' The counter is set after the grid is bound, so a failure while loading lets the next tab
        ' click try again.
        PopolaElencoImmaginiArticolo(intIDArticolo)
        intNumAperturaSkImmaginiProdotto = 1

    End Sub
    ''' <summary>
    ''' Binds the images grid to all TabImmaginiProdotto rows of the item. AutoGenerateColumns is
    ''' False, so only the columns defined on the grid are shown.
    ''' </summary>
    Public Sub PopolaElencoImmaginiArticolo(ByVal intIDArticolo As Integer)

        Dim strSql As String
        Dim ds As New DataSet

        strSql = String.Format("SELECT * FROM TabImmaginiProdotto WHERE Id_Articolo = '{0}'", intIDArticolo)
        ds = cl._DataSet(strSql, "TabImmaginiProdotto")

        Me.dgImmaginiProdotto.AutoGenerateColumns = False
        Me.dgImmaginiProdotto.DataSource = ds
        Me.dgImmaginiProdotto.DataMember = ("TabImmaginiProdotto")

    End Sub
    ''' <summary>
    ''' Builds an in-memory price-list table with one row per enabled list, all sharing the given
    ''' base price, fixed markup and the three discounts. The markup percentage in each row comes
    ''' from that list's own Ricarico column. The result is bound to dgListiniPrezzi under the same
    ''' member name used by PopoladgListiniPrezzi.
    ''' </summary>
    Public Sub InizializzaListiniInDatagrd(ByVal intIDRiga As Integer, ByVal intIDart As Integer, ByVal valPrezzoImp As Decimal,
                                           ByVal valPercRicarico As Decimal, ByVal sc1 As Single, ByVal sc2 As Single, ByVal sc3 As Single,
                                           ByVal intPrzBase As Integer,
                                           ByVal valRicImpFisso As Decimal)


        Dim strSql As String
        Dim dsDescrizioneListini As DataSet

        Dim intIDListinoTest As Integer
        Dim strDescrListinoTest As String
        Dim blnAutoAggAutomatico As Boolean
        Dim decPercRicaricoTest As Decimal
        Dim intIDPrezzoBase As Integer
        Dim blnPrezzoBaseSelezionato As Boolean
        Dim intIDAliquotaIva As Integer
        Dim ds As New DataSet
        Dim dt As New DataTable("TabListiniPrezzi")

        ' The ID column is unique, non-null and auto-incremented, so each NewRow gets its own ID
        ' starting from the default seed of 0.
        Dim Clm As DataColumn = dt.Columns.Add("ID", System.Type.GetType("System.Int32"))


        Clm.AllowDBNull = False
        Clm.Unique = True
        Clm.AutoIncrement = True

        dt.Columns.Add(New DataColumn("IDListino", GetType(System.Int32)))
        dt.Columns.Add(New DataColumn("IDArticolo", GetType(System.Int32)))
        dt.Columns.Add(New DataColumn("Descrizione", GetType(System.String)))
        dt.Columns.Add(New DataColumn("Prz4Dec", GetType(System.Decimal)))
        dt.Columns.Add(New DataColumn("Prezzo", GetType(System.Decimal)))
        dt.Columns.Add(New DataColumn("PrezzoIvato", GetType(System.Decimal)))
        dt.Columns.Add(New DataColumn("percRicarico", GetType(System.Decimal)))
        dt.Columns.Add(New DataColumn("ImportoFisso", GetType(System.Decimal)))
        dt.Columns.Add(New DataColumn("sconto1", GetType(System.Decimal)))
        dt.Columns.Add(New DataColumn("sconto2", GetType(System.Decimal)))
        dt.Columns.Add(New DataColumn("sconto3", GetType(System.Decimal)))
        dt.Columns.Add(New DataColumn("AggAutomDaPrzBase", GetType(System.Boolean)))
        dt.Columns.Add(New DataColumn("IDPrzBase", GetType(System.Int32)))
        dt.Columns.Add(New DataColumn("PrzBaseSelezionato", GetType(System.Boolean)))
        dt.Columns.Add(New DataColumn("IDCodiceIva", GetType(System.Int32)))

        Dim row As DataRow

        Dim blnListinoAttivo As Boolean = True
        ' The Boolean is concatenated as text, so the filter becomes " AND abilitato = 'True'" and
        ' only enabled lists come back.
        dsDescrizioneListini = SQL_DSTabListiniDescrizione(" AND abilitato = '" & blnListinoAttivo & "'")

        For i As Integer = 0 To dsDescrizioneListini.Tables(0).Rows.Count - 1

            intIDListinoTest = CInt(dsDescrizioneListini.Tables(0).Rows(i).Item("IDListino"))
            strDescrListinoTest = dsDescrizioneListini.Tables(0).Rows(i).Item("Descrizione")
            blnAutoAggAutomatico = dsDescrizioneListini.Tables(0).Rows(i).Item("AggAutomDaPrzBase")
            decPercRicaricoTest = dsDescrizioneListini.Tables(0).Rows(i).Item("Ricarico")
            intIDPrezzoBase = dsDescrizioneListini.Tables(0).Rows(i).Item("IDPrzBaseSelezioto")
            blnPrezzoBaseSelezionato = dsDescrizioneListini.Tables(0).Rows(i).Item("PrzBaseSelezionato")

            ' When a list has AssociaAliquota set and a non-zero associated VAT code, the row uses
            ' that code; other lists take the item's VAT code from cmbCodiceIVA.
            If dsDescrizioneListini.Tables(0).Rows(i).Item("AssociaAliquota") Then

                If dsDescrizioneListini.Tables(0).Rows(i).Item("IDCodIvaAssociata") <> 0 Then
                    intIDAliquotaIva = dsDescrizioneListini.Tables(0).Rows(i).Item("IDCodIvaAssociata")
                Else
                    intIDAliquotaIva = Convert.ToInt32(cmbCodiceIVA.SelectedValue)
                End If

            Else
                intIDAliquotaIva = Convert.ToInt32(cmbCodiceIVA.SelectedValue)
            End If


            row = dt.NewRow
            row.Item("IDListino") = intIDListinoTest
            row.Item("IDArticolo") = intIDart
            row.Item("Descrizione") = strDescrListinoTest
            ' Prz4Dec keeps the unrounded price. Prezzo and PrezzoIvato are rounded by
            ' FormatNumber to SQL_intNumDecPrz decimals, so 12.3456 with 2 decimals becomes 12.35.
            ' This method applies no VAT, so both columns start out equal.
            row.Item("Prz4Dec") = valPrezzoImp
            row.Item("Prezzo") = FormatNumber(valPrezzoImp, SQL_intNumDecPrz)
            row.Item("PrezzoIvato") = FormatNumber(valPrezzoImp, SQL_intNumDecPrz)
            row.Item("percRicarico") = decPercRicaricoTest
            row.Item("ImportoFisso") = valRicImpFisso
            row.Item("sconto1") = sc1
            row.Item("sconto2") = sc2
            row.Item("sconto3") = sc3
            row.Item("AggAutomDaPrzBase") = blnAutoAggAutomatico
            row.Item("IDPrzBase") = intIDPrezzoBase
            row.Item("PrzBaseSelezionato") = blnPrezzoBaseSelezionato
            row.Item("IDCodiceIva") = intIDAliquotaIva
            dt.Rows.Add(row)
        Next

        ' The table name and DataMember are both "TabListiniPrezzi", matching the member name used
        ' by PopoladgListiniPrezzi, so the grid's fixed columns bind to either source.
        ds.Tables.Add(dt)
        Me.dgListiniPrezzi.AutoGenerateColumns = False
        Me.dgListiniPrezzi.DataSource = ds
        Me.dgListiniPrezzi.DataMember = ("TabListiniPrezzi")

    End Sub
    ''' <summary>
    ''' Shows the price rows saved for item intIDArt, loaded from the database, instead of the
    ''' default rows built by InizializzaListiniInDatagrd.
    ''' </summary>
    Public Sub PopoladgListiniPrezzi(ByVal intIDArt As Integer)
        '''''''definizione di variabile'''''''
        Dim ds As DataSet
        ds = ModSQL_TabListiniPrezzi.SQL_DSTabListiniPrezzi("WHERE IDArticolo = '" & intIDArt & "'")

        Me.dgListiniPrezzi.AutoGenerateColumns = False
        Me.dgListiniPrezzi.DataSource = ds
        Me.dgListiniPrezzi.DataMember = ("TabListiniPrezzi")

    End Sub

    ''' <summary>
    ''' Because this handler exists, the grid does not show its default error dialog; cell values
    ''' that fail to convert or commit are dropped silently.
    ''' </summary>
    Private Sub dgListiniPrezzi_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgListiniPrezzi.DataError

    End Sub

End Class
