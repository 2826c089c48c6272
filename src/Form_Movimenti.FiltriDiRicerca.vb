' Event handlers for the search-filter sidebar of the movements form: option buttons, text boxes
' and lookup dialogs set filter fields, then call FiltraRecord to rerun the query. Collapsible
' panels switch between a 20-pixel collapsed height and an expanded height and save that height
' with _Agg_StatoCampoTesto, which LeggiParametriAltezzaMenuRicerca reads back. The lookup dialogs
' hand their choice back through the shared intElementoSel field, which is reset to 0 before
' opening, so a 0 afterwards means nothing was picked. Paging keeps the current page as text in
' lblPageStart, bounded by pageRows. LoadData fills the grid and DSFiltraMovimenti, counts
' filtered rows when paging is on, and computes the totals.
Imports System.Data.SqlClient

Imports System.IO.File
Imports ClosedXML.Excel

Imports System.Drawing.Printing
Imports System.Drawing
Imports Microsoft.Reporting.WinForms
Imports System.Math
Imports System.Windows.Forms.DataVisualization.Charting
Imports Newtonsoft.Json

Partial Public Class Form_Movimenti
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns txtLottoSeriale to the white background that the form's inputs use when they are not
    ''' focused.
    ''' </summary>
    Private Sub txtLottoSeriale_LostFocus1(sender As Object, e As EventArgs) Handles txtLottoSeriale.LostFocus
        WhiteColor(txtLottoSeriale)
    End Sub

    ''' <summary>
    ''' Changing the match mode for txtCodArticolo reruns the query only when bitAvviaFiltro is True
    ''' and the code box holds text; otherwise the click changes only the option.
    ''' </summary>
    Private Sub opzCheIniziaPerCodArt_Click(sender As Object, e As EventArgs) Handles opzCheIniziaPerCodArt.Click
        If bitAvviaFiltro = True Then
            If Len2(txtCodArticolo.Text) <> 0 Then
                FiltraRecord()
            End If
        End If
    End Sub

    Private Sub opzCheContieneCodArt_Click(sender As Object, e As EventArgs) Handles opzCheContieneCodArt.Click
        If bitAvviaFiltro = True Then
            If Len2(txtCodArticolo.Text) <> 0 Then
                FiltraRecord()
            End If
        End If
    End Sub

    Private Sub opzUgualeACodArt_Click(sender As Object, e As EventArgs) Handles opzUgualeACodArt.Click
        If bitAvviaFiltro = True Then
            If Len2(txtCodArticolo.Text) <> 0 Then
                FiltraRecord()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same gate as the article-code options, applied to the description match modes and
    ''' txtDescrizione.
    ''' </summary>
    Private Sub opzCheiniziaPerDescr_Click_1(sender As Object, e As EventArgs) Handles opzCheiniziaPerDescr.Click
        If bitAvviaFiltro = True Then
            If Len2(txtDescrizione.Text) <> 0 Then
                FiltraRecord()
            End If
        End If
    End Sub

    Private Sub opzCheContieneDescr_Click(sender As Object, e As EventArgs) Handles opzCheContieneDescr.Click
        If bitAvviaFiltro = True Then
            If Len2(txtDescrizione.Text) <> 0 Then
                FiltraRecord()
            End If
        End If
    End Sub

    Private Sub opzUgualeDescr_Click(sender As Object, e As EventArgs) Handles opzUgualeDescr.Click
        If bitAvviaFiltro = True Then
            If Len2(txtDescrizione.Text) <> 0 Then
                FiltraRecord()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the option buttons, this checkbox reruns the filter on every click without checking
    ''' bitAvviaFiltro.
    ''' </summary>
    Private Sub chkSpostamentoMerce_Click(sender As Object, e As EventArgs) Handles chkSpostamentoMerce.Click
        FiltraRecord()
    End Sub

    ''' <summary>
    ''' Saves the current text, opens frmElencoCASSE modally, and reads its choice from
    ''' intElementoSel afterwards; 0 means cancelled, so the saved text is put back.
    ''' </summary>
    Private Sub btnApriElCasse_Click(sender As Object, e As EventArgs) Handles btnApriElCasse.Click
        Try

            intElementoSel = 0
            Dim StrVariaz As String
            StrVariaz = Trim(txtPostazioneVendita.Text)
            Dim frmCasse As New frmElencoCASSE
            frmCasse.Owner = Me
            frmCasse.ShowDialog()
            If intElementoSel = 0 Or intElementoSel = 0 Then
                txtPostazioneVendita.Text = StrVariaz
                Exit Sub
            Else

                Dim ds As DataSet = (SQL_DSTabElencoCasse(intElementoSel))
                Dim ct As Integer

                ' Each row overwrites the box, so with several rows the last Postazione wins and
                ' with none the text is unchanged; any change fires
                ' txtPostazioneVendita_TextChanged, which refilters.
                For ct = 0 To ds.Tables(0).Rows.Count - 1
                    txtPostazioneVendita.Text = ds.Tables(0).Rows(ct)!Postazione

                Next

                ds = Nothing
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Filling the box with the identifier from _IdentificativoCASSA filters by the current cash
    ''' desk through the TextChanged handler.
    ''' </summary>
    Private Sub lblNomeCassaCorrente_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblNomeCassaCorrente.LinkClicked
        txtPostazioneVendita.Text = Trim(_IdentificativoCASSA())
    End Sub

    ''' <summary>
    ''' Every change refilters, including each keystroke and programmatic assignments, and
    ''' bitAvviaFiltro is not checked here.
    ''' </summary>
    Private Sub txtPostazioneVendita_TextChanged(sender As Object, e As EventArgs) Handles txtPostazioneVendita.TextChanged

        FiltraRecord()
    End Sub

    ''' <summary>
    ''' Backspace clears the whole name and txtIDAnagr rather than one character, then refilters, so
    ''' the customer filter is dropped in one key.
    ''' </summary>
    Private Sub txtCercaXNominativo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCercaXNominativo.KeyDown
        Select Case e.KeyCode

            Case Keys.Back
                txtCercaXNominativo.Text = Nothing
                txtIDAnagr.Text = Nothing
                FiltraRecord()
        End Select
    End Sub

    ''' <summary>
    ''' Any character other than backspace (code 8) or space (code 32) opens the customer search,
    ''' seeded with that character.
    ''' </summary>
    Private Sub txtCercaXNominativo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCercaXNominativo.KeyPress
        If e.KeyChar <> Convert.ToChar(Keys.Back) AndAlso e.KeyChar <> Convert.ToChar(Keys.Space) Then
            ApriDLgRicercaNominativi(e.KeyChar)
        End If
    End Sub

    Private Sub txtCercaXNominativo_GotFocus(sender As Object, e As EventArgs) Handles txtCercaXNominativo.GotFocus
        YellowColor(txtCercaXNominativo)
    End Sub

    Private Sub txtCercaXNominativo_LostFocus(sender As Object, e As EventArgs) Handles txtCercaXNominativo.LostFocus
        WhiteColor(txtCercaXNominativo)
    End Sub

    Private Sub btnApriDlgAnagrafica_Click(sender As Object, e As EventArgs) Handles btnApriDlgAnagrafica.Click
        ApriDLgRicercaNominativi()

    End Sub
    ''' <summary>
    ''' Only one dlgAnagrafica is opened at a time; if one is already open by that name, the call
    ''' does nothing and the character is not forwarded.
    ''' </summary>
    Public Sub ApriDLgRicercaNominativi(Optional strCarattere As String = Nothing)
        If VerificaFormAperto("dlgAnagrafica") = False Then
            intElementoSel = 0


            VisualizzaFormDlgAnagrafica(strCarattere)

        End If
    End Sub

    ''' <summary>
    ''' Builds a non-modal dropdown: same width as txtCercaXNominativo, 300 pixels tall, placed at
    ''' the coordinates Recuperacoordinate_Oggetto returns for it. The caret is put after the seed
    ''' character so further typing appends to it.
    ''' </summary>
    Public Sub VisualizzaFormDlgAnagrafica(strCarattere As String)
        Dim My_dlg_Anagrafica As New dlgAnagrafica
        My_dlg_Anagrafica.txtCercaXRagSociale.Text = strCarattere
        My_dlg_Anagrafica.txtCercaXRagSociale.SelectionStart = My_dlg_Anagrafica.txtCercaXRagSociale.Text.Length


        Dim xPos As String = Recuperacoordinate_Oggetto(txtCercaXNominativo, "X")
        Dim yPos As String = Recuperacoordinate_Oggetto(txtCercaXNominativo, "Y")


        Dim IntLarg As Integer = txtCercaXNominativo.Width

        My_dlg_Anagrafica.ClientSize = New Size(IntLarg, 300)
        My_dlg_Anagrafica.Owner = Me
        ' xPos and yPos are strings converted implicitly to integers by the Point constructor.
        My_dlg_Anagrafica.Location = New Point(xPos, yPos)
        My_dlg_Anagrafica.dgElencoNominativi.Visible = True
        My_dlg_Anagrafica.Visualizza(Me, 0, 0, "Rag Sociale")
        My_dlg_Anagrafica.Show()
    End Sub

    ''' <summary>
    ''' A nonzero intElementoSel after visElencoNominativiPerDoc is treated as the chosen
    ''' IDAnagrafica; on 0 the box keeps its trimmed text, or is cleared if that text is empty, and
    ''' no refilter happens.
    ''' </summary>
    Private Sub btnClienti_Click(sender As Object, e As EventArgs) Handles btnClienti.Click
        Try
            Dim StrVariaz As String


            intElementoSel = 0
            Dim strNomeCliente As String
            visElencoNominativiPerDoc(Me, 0, 0)
            StrVariaz = Trim(txtCercaXNominativo.Text)

            If intElementoSel = 0 Or intElementoSel = 0 Then

                If Len2(StrVariaz) = 0 Then
                    txtCercaXNominativo.Text = Nothing

                Else
                    txtCercaXNominativo.Text = StrVariaz

                End If
            Else

                ' The ID goes into txtIDAnagr and the looked-up DescrizioneNominativo into the
                ' visible box, then the query reruns.
                txtIDAnagr.Text = intElementoSel
                strNomeCliente = cl.sqlScalar_str("SELECT DescrizioneNominativo FROM ANAGRAFICA WHERE IDAnagrafica ='" & intElementoSel & "'")
                txtCercaXNominativo.Text = Trim(strNomeCliente)
                FiltraRecord()



            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Closes any floating dlgAnagrafica or dlgPianoConti by name; their Location was computed from
    ''' text-box coordinates when opened and would no longer line up after the form moves.
    ''' </summary>
    Private Sub Form_Movimenti_Move(sender As Object, e As EventArgs)
        If VerificaFormAperto("dlgAnagrafica") = True Then
            ChiusuraForm_PerNome("dlgAnagrafica")
        End If

        If VerificaFormAperto("dlgPianoConti") = True Then
            ChiusuraForm_PerNome("dlgPianoConti")
        End If
    End Sub

    ''' <summary>
    ''' Opens maximized when the stored state of chkMaxMovimentiArticoli is True.
    ''' </summary>
    Private Sub Form_Movimenti_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        Dim BitStatoCk As Boolean
        BitStatoCk = _VisStatoCheckBox("chkMaxMovimentiArticoli", "")
        If BitStatoCk = True Then
            Me.WindowState = FormWindowState.Maximized
        End If

    End Sub

    ''' <summary>
    ''' Restores each panel's saved height, keyed by form name and panel name; an empty value leaves
    ''' the designer height. The string is converted implicitly, so a stored "90" gives Height 90,
    ''' and a non-numeric value would throw.
    ''' </summary>
    Private Sub LeggiParametriAltezzaMenuRicerca()

        Dim StrLottoSeriale As String
        StrLottoSeriale = _VisStatoCampoTesto(Me.Name, "pan_LottoSeriale")
        If Len2(StrLottoSeriale) <> 0 Then
            pan_LottoSeriale.Height = StrLottoSeriale
        End If

        Dim StrTagliaCOlori As String
        StrTagliaCOlori = _VisStatoCampoTesto(Me.Name, "pan_TagliaCOlori")
        If Len2(StrTagliaCOlori) <> 0 Then
            pan_TagliaCOlori.Height = StrTagliaCOlori
        End If

        Dim StrFiltroMagazzino As String
        StrFiltroMagazzino = _VisStatoCampoTesto(Me.Name, "pan_FiltroMagazzino")
        If Len2(StrFiltroMagazzino) <> 0 Then
            pan_FiltroMagazzino.Height = StrFiltroMagazzino
        End If

        Dim StrTipoConto As String
        StrTipoConto = _VisStatoCampoTesto(Me.Name, "pan_TipoConto")

        If Len2(StrTipoConto) <> 0 Then
            pan_TipoConto.Height = StrTipoConto
        End If
        Dim StrClienteFornitore As String
        StrClienteFornitore = _VisStatoCampoTesto(Me.Name, "pan_ClienteFornitore")
        If Len2(StrClienteFornitore) <> 0 Then
            pan_ClienteFornitore.Height = StrClienteFornitore
        End If

        Dim StrPostazion As String
        StrPostazion = _VisStatoCampoTesto(Me.Name, "pan_PostazioneVendita")
        If Len2(StrPostazion) <> 0 Then
            pan_PostazioneVendita.Height = StrPostazion
        End If

        Dim StrCausale As String
        StrCausale = _VisStatoCampoTesto(Me.Name, "pan_Causale")
        If Len2(StrCausale) <> 0 Then
            pan_Causale.Height = StrCausale
        End If
    End Sub

    ''' <summary>
    ''' The toggle compares the exact Size (278, 20): 20 becomes 90 and anything else becomes 20, so
    ''' a panel whose width differs always collapses. The new height is saved for the next load.
    ''' </summary>
    Private Sub mnu_LottoSeriale_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles mnu_LottoSeriale.LinkClicked
        If pan_LottoSeriale.Size = New System.Drawing.Size(278, 20) Then
            pan_LottoSeriale.Size = New System.Drawing.Size(278, 90)
        Else
            pan_LottoSeriale.Size = New System.Drawing.Size(278, 20)
        End If
        _Agg_StatoCampoTesto(Me.Name, "pan_LottoSeriale", pan_LottoSeriale.Height)
    End Sub

    ''' <summary>
    ''' Same toggle, expanding to 70.
    ''' </summary>
    Private Sub mnu_TagliaColori_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles mnu_TagliaColori.LinkClicked
        If pan_TagliaCOlori.Size = New System.Drawing.Size(278, 20) Then
            pan_TagliaCOlori.Size = New System.Drawing.Size(278, 70)
        Else
            pan_TagliaCOlori.Size = New System.Drawing.Size(278, 20)
        End If
        _Agg_StatoCampoTesto(Me.Name, "pan_TagliaCOlori", pan_TagliaCOlori.Height)
    End Sub

    ''' <summary>
    ''' Same toggle, expanding to 108.
    ''' </summary>
    Private Sub mnu_Magazzino_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles mnu_Magazzino.LinkClicked
        If pan_FiltroMagazzino.Size = New System.Drawing.Size(278, 20) Then
            pan_FiltroMagazzino.Size = New System.Drawing.Size(278, 108)
        Else
            pan_FiltroMagazzino.Size = New System.Drawing.Size(278, 20)
        End If
        _Agg_StatoCampoTesto(Me.Name, "pan_FiltroMagazzino", pan_FiltroMagazzino.Height)
    End Sub

    ''' <summary>
    ''' Same toggle, expanding to 150.
    ''' </summary>
    Private Sub mnu_TipoConto_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles mnu_TipoConto.LinkClicked
        If pan_TipoConto.Size = New System.Drawing.Size(278, 20) Then
            pan_TipoConto.Size = New System.Drawing.Size(278, 150)
        Else
            pan_TipoConto.Size = New System.Drawing.Size(278, 20)
        End If
        _Agg_StatoCampoTesto(Me.Name, "pan_TipoConto", pan_TipoConto.Height)
    End Sub

    ''' <summary>
    ''' Has no Handles clause and expands pan_TipoConto to 65 rather than 150, but saves under the
    ''' same key, so whichever toggle ran last sets the restored height.
    ''' </summary>
    Private Sub lnkFiltraTipoConto_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        If pan_TipoConto.Size = New System.Drawing.Size(278, 20) Then
            pan_TipoConto.Size = New System.Drawing.Size(278, 65)
        Else
            pan_TipoConto.Size = New System.Drawing.Size(278, 20)
        End If
        _Agg_StatoCampoTesto(Me.Name, "pan_TipoConto", pan_TipoConto.Height)
    End Sub

    ''' <summary>
    ''' Same toggle, expanding to 70.
    ''' </summary>
    Private Sub mnu_ClienteFornitore_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles mnu_ClienteFornitore.LinkClicked
        If pan_ClienteFornitore.Size = New System.Drawing.Size(278, 20) Then
            pan_ClienteFornitore.Size = New System.Drawing.Size(278, 70)
        Else
            pan_ClienteFornitore.Size = New System.Drawing.Size(278, 20)
        End If
        _Agg_StatoCampoTesto(Me.Name, "pan_ClienteFornitore", pan_ClienteFornitore.Height)
    End Sub

    ''' <summary>
    ''' Clears both the visible name and txtIDAnagr before refiltering, so the two never disagree.
    ''' </summary>
    Private Sub lnkDelFiltroNominativi_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkDelFiltroNominativi.LinkClicked
        txtCercaXNominativo.Text = Nothing
        txtIDAnagr.Text = Nothing
        FiltraRecord()
    End Sub

    ''' <summary>
    ''' Same toggle, expanding to 70.
    ''' </summary>
    Private Sub lnkPostazioneVendita_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkPostazioneVendita.LinkClicked
        If pan_PostazioneVendita.Size = New System.Drawing.Size(278, 20) Then
            pan_PostazioneVendita.Size = New System.Drawing.Size(278, 70)
        Else
            pan_PostazioneVendita.Size = New System.Drawing.Size(278, 20)
        End If
        _Agg_StatoCampoTesto(Me.Name, "pan_PostazioneVendita", pan_PostazioneVendita.Height)
    End Sub

    ''' <summary>
    ''' Restarting filtroTimer on each keystroke means the timer only elapses after its interval
    ''' passes with no further typing, instead of querying per character.
    ''' </summary>
    Private Sub txtCodMultiplo_TextChanged(sender As Object, e As EventArgs) Handles txtCodMultiplo.TextChanged

        If bitAvviaFiltro = True Then
            filtroTimer.Stop()
            filtroTimer.Start()
        End If
    End Sub

    ''' <summary>
    ''' Down arrow moves focus into the result grid.
    ''' </summary>
    Private Sub txtCodMultiplo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodMultiplo.KeyDown
        If e.KeyCode = Keys.Down Then
            dgMovimenti.Focus()
        End If
    End Sub

    Private Sub txtCodMultiplo_GotFocus(sender As Object, e As EventArgs) Handles txtCodMultiplo.GotFocus
        YellowColor(txtCodMultiplo)
    End Sub

    Private Sub txtCodMultiplo_LostFocus(sender As Object, e As EventArgs) Handles txtCodMultiplo.LostFocus
        WhiteColor(txtCodMultiplo)
    End Sub

    ''' <summary>
    ''' A nonzero intElementoSel after visTipoConto fills ID, code and description with two lookups,
    ''' hides lblErr and refilters; 0 leaves everything as it was.
    ''' </summary>
    Private Sub btnApriElenco_Click(sender As Object, e As EventArgs) Handles btnApriElenco.Click

        visTipoConto("", Me)

        If intElementoSel = 0 Or intElementoSel = 0 Then


        Else

            txtIDConto.Text = intElementoSel
            txtConto.Text = cl.sqlScalar_str("SELECT CodConto FROM  Tab_TipoConto WHERE IDTipoConto = '" & intElementoSel & "'")
            txtDescrizioneConto.Text = cl.sqlScalar_str("SELECT Descrizione FROM  Tab_TipoConto WHERE IDTipoConto = '" & intElementoSel & "'")
            lblErr.Visible = False
            FiltraRecord()

        End If
    End Sub

    Private Sub btnApriDlgConti_Click(sender As Object, e As EventArgs) Handles btnApriDlgConti.Click
        ApriDLgRicerca()
    End Sub

    ''' <summary>
    ''' Same single-instance and reset pattern as ApriDLgRicercaNominativi, for dlgPianoConti.
    ''' </summary>
    Public Sub ApriDLgRicerca(Optional strCarattere As String = Nothing)
        If VerificaFormAperto("dlgPianoConti") = False Then
            intElementoSel = 0


            VisualizzaFormDlgConti(strCarattere)

        End If
    End Sub
    ''' <summary>
    ''' Same dropdown placement as VisualizzaFormDlgAnagrafica, anchored to txtDescrizioneConto with
    ''' its width and 300 pixels tall.
    ''' </summary>
    Public Sub VisualizzaFormDlgConti(strCarattere As String)
        Dim My_dlg_pianoConti As New dlgPianoConti
        My_dlg_pianoConti.txtCercaXDescr.Text = strCarattere
        My_dlg_pianoConti.txtCercaXDescr.SelectionStart = My_dlg_pianoConti.txtCercaXDescr.Text.Length


        Dim xPos As String = Recuperacoordinate_Oggetto(txtDescrizioneConto, "X")
        Dim yPos As String = Recuperacoordinate_Oggetto(txtDescrizioneConto, "Y")


        Dim IntLarg As Integer = txtDescrizioneConto.Width

        My_dlg_pianoConti.ClientSize = New Size(IntLarg, 300)
        My_dlg_pianoConti.Owner = Me
        My_dlg_pianoConti.Location = New Point(xPos, yPos)

        My_dlg_pianoConti.Visualizza(Me)
        My_dlg_pianoConti.Show()
    End Sub

    ''' <summary>
    ''' With an empty code, focus stays here and nothing else runs; any other key first hides
    ''' lblErr.
    ''' </summary>
    Private Sub txtConto_KeyDown(sender As Object, e As KeyEventArgs) Handles txtConto.KeyDown
        If Len2(txtConto.Text) = 0 Then
            txtConto.Focus()
            Exit Sub
        End If
        lblErr.Visible = False

        Select Case e.KeyCode
            Case Keys.Enter

                Dim IDconto As Integer
                ' Single quotes in the code are doubled before being put into the literal; a
                ' result of 0 is treated as not found.
                IDconto = cl._sqlScalar_int("SELECT IDTipoConto FROM Tab_TipoConto WHERE CodConto ='" & Strings.Replace(Trim(txtConto.Text), "'", "''") & "'", Nothing)
                ' On not found, lblErr is shown and the earlier txtIDConto and description are
                ' left in place.
                If IDconto = 0 Then
                    lblErr.Visible = True
                    Exit Sub
                End If
                txtIDConto.Text = IDconto
                Dim StrDesc As String
                StrDesc = cl.sqlScalar_str("SELECT Descrizione FROM Tab_TipoConto WHERE CodConto ='" & Strings.Replace(Trim(txtConto.Text), "'", "''") & "'")
                txtDescrizioneConto.Text = Trim(StrDesc)
                FiltraRecord()

        End Select
    End Sub

    ''' <summary>
    ''' Emptying the code also clears the ID, the description and the error label, but does not
    ''' refilter.
    ''' </summary>
    Private Sub txtConto_TextChanged(sender As Object, e As EventArgs) Handles txtConto.TextChanged
        If Len2(txtConto.Text) = 0 Then
            lblErr.Visible = False
            txtDescrizioneConto.Text = Nothing
            txtIDConto.Text = Nothing
        End If
    End Sub

    Private Sub txtConto_GotFocus(sender As Object, e As EventArgs) Handles txtConto.GotFocus
        YellowColor(txtConto)
    End Sub

    Private Sub txtConto_LostFocus(sender As Object, e As EventArgs) Handles txtConto.LostFocus
        WhiteColor(txtConto)
    End Sub

    Private Sub txtDescrizioneConto_GotFocus(sender As Object, e As EventArgs) Handles txtDescrizioneConto.GotFocus
        YellowColor(txtDescrizioneConto)
    End Sub

    Private Sub txtDescrizioneConto_LostFocus(sender As Object, e As EventArgs) Handles txtDescrizioneConto.LostFocus
        WhiteColor(txtDescrizioneConto)
    End Sub

    ''' <summary>
    ''' Backspace clears description, ID and code together; clearing txtConto also runs
    ''' txtConto_TextChanged. Unlike lnkDelFiltroTipoConto, this does not refilter.
    ''' </summary>
    Private Sub txtDescrizioneConto_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDescrizioneConto.KeyDown
        Select Case e.KeyCode

            Case Keys.Back
                txtDescrizioneConto.Text = Nothing
                txtIDConto.Text = Nothing
                txtConto.Text = Nothing
        End Select
    End Sub

    ''' <summary>
    ''' Same as the customer box: any character other than backspace or space opens the
    ''' chart-of-accounts search seeded with it.
    ''' </summary>
    Private Sub txtDescrizioneConto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDescrizioneConto.KeyPress
        If e.KeyChar <> Convert.ToChar(Keys.Back) AndAlso e.KeyChar <> Convert.ToChar(Keys.Space) Then
            ApriDLgRicerca(e.KeyChar)
        End If
    End Sub

    Private Sub txtDescrizioneConto_TextChanged(sender As Object, e As EventArgs) Handles txtDescrizioneConto.TextChanged

    End Sub

    ''' <summary>
    ''' Clears all three account fields, then refilters without the account condition.
    ''' </summary>
    Private Sub lnkDelFiltroTipoConto_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkDelFiltroTipoConto.LinkClicked
        txtIDConto.Text = Nothing
        txtConto.Text = Nothing
        txtDescrizioneConto.Text = Nothing
        FiltraRecord()
    End Sub

    ''' <summary>
    ''' Saves the checkbox state first. StatoPaginazioneDati then runs before FiltraRecord, so the
    ''' page is reset to 1 and the period is set to opzAdOggi before the query.
    ''' </summary>
    Private Sub chkAttivaPaginazione_Click(sender As Object, e As EventArgs) Handles chkAttivaPaginazione.Click
        Dim StrMess As String
        _Agg_StatoCheckBox("chkAttivaPaginazione", Me.Name, chkAttivaPaginazione.Checked)
        If chkAttivaPaginazione.Checked = True Then
            StrMess = "Attivando la paginazione dei record si otterrà  " & vbCrLf
            StrMess = StrMess & "una visualizzazione più rapida dei dati."
            MessageBox.Show(StrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        StatoPaginazioneDati()
        FiltraRecord()
    End Sub

    ''' <summary>
    ''' Turning paging on resets to page 1, shows the navigation panel and selects opzAdOggi. That
    ''' option is highlighted, the other period options are reset to transparent and black, cmbAnno1
    ''' is disabled and the date panel is hidden. Turning it off only hides the navigation panel and
    ''' leaves the period choice unchanged.
    ''' </summary>
    Private Sub StatoPaginazioneDati()
        If chkAttivaPaginazione.Checked = True Then
            lblPageStart.Text = 1
            panScrollRecord.Visible = True
            opzAdOggi.Checked = True

            panPeriodo.Size = New Size(278, 90)
            opzAdOggi.BackColor = Color.FromArgb(44, 149, 207)
            opzAdOggi.ForeColor = Color.White

            opzGiornoCorr.BackColor = Color.Transparent
            opzGiornoCorr.ForeColor = Color.Black

            opzMeseCorrente.BackColor = Color.Transparent
            opzMeseCorrente.ForeColor = Color.Black

            opzAnno.BackColor = Color.Transparent
            opzAnno.ForeColor = Color.Black
            cmbAnno1.Enabled = False

            opzDate.BackColor = Color.Transparent
            opzDate.ForeColor = Color.Black
            panDateRicerca.Visible = False
        Else
            panScrollRecord.Visible = False
        End If


    End Sub
    ''' <summary>
    ''' lblPageStart holds the 1-based page number as text, parsed with CDbl by the navigation
    ''' buttons.
    ''' </summary>
    Private Sub btnPrimo_Click(sender As Object, e As EventArgs) Handles btnPrimo.Click
        lblPageStart.Text = 1
        FiltraRecord()
    End Sub

    Private Sub btnPrecedente_Click(sender As Object, e As EventArgs) Handles btnPrecedente.Click
        ' Stops at page 1, so clicking on the first page does nothing.
        If CDbl(lblPageStart.Text) > 1 Then
            lblPageStart.Text = CDbl(lblPageStart.Text) - 1
            FiltraRecord()
        End If
    End Sub

    Private Sub btnSuccessivo_Click(sender As Object, e As EventArgs) Handles btnSuccessivo.Click
        ' Stops at pageRows; with pageRows 5 on page 5 the click does nothing.
        If CDbl(lblPageStart.Text) < pageRows Then
            lblPageStart.Text = CDbl(lblPageStart.Text) + 1
            FiltraRecord()
        End If
    End Sub

    Private Sub btnUltimo_Click(sender As Object, e As EventArgs) Handles btnUltimo.Click
        lblPageStart.Text = pageRows
        FiltraRecord()
    End Sub

    ''' <summary>
    ''' Refilters on every keystroke when bitAvviaFiltro is True, without the timer delay used by
    ''' txtCodMultiplo.
    ''' </summary>
    Private Sub txtCausale_TextChanged(sender As Object, e As EventArgs) Handles txtCausale.TextChanged
        If bitAvviaFiltro = True Then

            FiltraRecord()
        End If
    End Sub

    Private Sub mnu_Causale_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles mnu_Causale.LinkClicked
        If pan_Causale.Size = New System.Drawing.Size(278, 20) Then
            pan_Causale.Size = New System.Drawing.Size(278, 60)
        Else
            pan_Causale.Size = New System.Drawing.Size(278, 20)
        End If
        _Agg_StatoCampoTesto(Me.Name, "pan_Causale", pan_Causale.Height)
    End Sub

    ''' <summary>
    ''' Clearing the text triggers txtCausale_TextChanged, which refilters if bitAvviaFiltro is
    ''' True.
    ''' </summary>
    Private Sub lnkAnnullaFiltroCausale_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAnnullaFiltroCausale.LinkClicked
        txtCausale.Text = Nothing
    End Sub

    ''' <summary>
    ''' The table is built synchronously by cl._DataTable on the calling thread; the Task.Run only
    ''' returns the table that already exists. The Sql argument runs without connString, which is
    ''' used only by the two count queries.
    ''' </summary>
    Private Async Sub LoadData(Sql As String, connString As String, Optional condiz1 As String = Nothing)

        Dim dtMovArt As New DataTable
        dtMovArt = cl._DataTable(Sql)
        dtMovArt.TableName = "MovimentazioneArticoli"
        ' With automatic columns off, only the columns defined on dgMovimenti are shown.
        dgMovimenti.AutoGenerateColumns = False
        dgMovimenti.DataSource = Await Task.Run(Function()
                                                    Return dtMovArt
                                                End Function)

        ' The same table is wrapped in a new DataSet and stored in DSFiltraMovimenti, which
        ' SommaTotali reads at the end.
        Dim ds As DataSet = New DataSet()
        ds.Tables.Add(dtMovArt)
        DSFiltraMovimenti = ds
        If chkAttivaPaginazione.Checked = True Then
            ' condiz1 is appended straight after the predicate M.IDMovArticoli > 0, so it must be
            ' empty or begin with a connective such as AND; Nothing concatenates as an empty
            ' string.
            Dim strSqlCount = "WITH Results_CTE AS (
    SELECT M.IDMovArticoli
    FROM MovimentazioneArticoli M
    INNER JOIN ARTICOLI AS A ON M.IDArticolo = A.IDArticolo
    WHERE M.IDMovArticoli > 0 " + condiz1 + "
)
SELECT COUNT(*) AS TotaleRecord
FROM Results_CTE"
            Dim rowCount As Integer = cl._sqlScalar_int(strSqlCount, connString)
            CountRows(rowCount)
        End If
        Dim intContaRecordTot As Integer
        ' Counts the whole MovimentazioneArticoli table, so the label shows all movements while
        ' the grid shows the filtered ones.
        intContaRecordTot = cl._sqlScalar_int("SELECT COUNT(*) AS CONTA FROM MovimentazioneArticoli", connString)


        lblNumTotRecord.Text = "Tot. Movimenti: " & Await Task.Run(Function()
                                                                       Return intContaRecordTot
                                                                   End Function)

        SommaTotali(DSFiltraMovimenti)


    End Sub

    ''' <summary>
    ''' Has no Handles clause or event parameters; calling it hides ProgressBar1.
    ''' </summary>
    Private Sub ProgressBar1_VisibleChanged()
        ProgressBar1.Visible = False
    End Sub

End Class
