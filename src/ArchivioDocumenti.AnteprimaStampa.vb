Imports System.Data
Imports System.Data.SqlClient
Imports ObveVik.VariabiliGlobali
Imports Microsoft.Reporting.WinForms
Imports ClosedXML.Excel
Imports Newtonsoft.Json


Partial Public Class ArchivioDocumenti
    Inherits Form


    ''' <summary>
    ''' Maps a full Italian month name to its number by exact string match, so "Marzo" gives 3 and
    ''' "Dicembre" gives 12; abbreviations, names in other languages or names with extra spaces fall
    ''' to the Else branch.
    ''' </summary>
    Public Function OttieniNumeroMese(ByVal nomeMese As String) As Integer
        Dim numeroMese As Integer

        Select Case nomeMese
            Case "Gennaio"
                numeroMese = 1
            Case "Febbraio"
                numeroMese = 2
            Case "Marzo"
                numeroMese = 3
            Case "Aprile"
                numeroMese = 4
            Case "Maggio"
                numeroMese = 5
            Case "Giugno"
                numeroMese = 6
            Case "Luglio"
                numeroMese = 7
            Case "Agosto"
                numeroMese = 8
            Case "Settembre"
                numeroMese = 9
            Case "Ottobre"
                numeroMese = 10
            Case "Novembre"
                numeroMese = 11
            Case "Dicembre"
                numeroMese = 12
            Case Else
                numeroMese = 0 'Se il nome del mese non è riconosciuto, restituisci 0
        End Select

        Return numeroMese
    End Function

    ''' <summary>
    ''' Turns a count query into a page count for the list, at 100 rows per page. It stores that
    ''' page count, not the row count, in pageRows and shows it in lblTotRows.
    ''' </summary>
    Private Sub CountRows(ByVal sql As String, ByVal connString As String)
        Dim intRowCount As Integer 'es "SELECT COUNT(IDDocumento) FROM Documenti"
        intRowCount = cl._sqlScalar_int(sql, connString)
        ' "/" is floating division in Visual Basic, so the ceiling rounds any partial page up: 250
        ' rows give 2.5 and then 3 pages, 100 rows give exactly 1, and 0 rows give 0.
        pageRows = Math.Ceiling(intRowCount / 100)  '<-----rows per page
        lblTotRows.Text = pageRows
    End Sub

    ''' <summary>
    ''' Walks every row of the first table of the given DataSet and fills the summary labels with
    ''' taxable amount, VAT, invoice total, cost, margin and margin percentage. The query that fills
    ''' the DataSet must return the five columns read below.
    ''' </summary>
    Public Sub CalcoloTotali(ByVal DSArchivioDoc As DataSet)
        Dim TotImp As Decimal
        Dim TotIVA As Decimal
        Dim TotFatt As Decimal
        Dim TotCosto As Decimal
        Dim TotRicavo As Decimal
        Dim TotVenduto As Decimal
        Dim PercRicavo As Decimal
        ' Any exception in the loop or in the formatting goes to the Catch, which leaves silently.
        ' All labels are set after the loop, so a failure inside the loop updates none of them and
        ' they keep their previous values.
        Try
            For i = 0 To DSArchivioDoc.Tables(0).Rows.Count - 1
                ' A null TotaleImponibile or TotaleIVA counts as zero, as for the three columns
                ' below.
                If DSArchivioDoc.Tables(0).Rows(i).Item("TotaleImponibile") IsNot DBNull.Value Then
                    TotImp += DSArchivioDoc.Tables(0).Rows(i).Item("TotaleImponibile")
                End If
                If DSArchivioDoc.Tables(0).Rows(i).Item("TotaleIVA") IsNot DBNull.Value Then
                    TotIVA += DSArchivioDoc.Tables(0).Rows(i).Item("TotaleIVA")
                End If
                '---per evitare l'errore "Specified cast is not valid" in caso di campo vuoto---
                If DSArchivioDoc.Tables(0).Rows(i).Item("TotaleVenduto") Is DBNull.Value Then     '---> Se c'è un campo vuoto, sostituisco con zero
                    TotVenduto += 0
                Else
                    TotVenduto += DSArchivioDoc.Tables(0).Rows(i).Item("TotaleVenduto")
                End If
                '---------
                '---per evitare l'errore "Specified cast is not valid" in caso di campo vuoto---
                If DSArchivioDoc.Tables(0).Rows(i).Item("TotaleCosto") Is DBNull.Value Then     '---> Se c'è un campo vuoto, sostituisco con zero
                    TotCosto += 0
                Else
                    TotCosto += DSArchivioDoc.Tables(0).Rows(i).Item("TotaleCosto")
                End If
                '---------
                '---per evitare l'errore "Specified cast is not valid" in caso di campo vuoto---
                If DSArchivioDoc.Tables(0).Rows(i).Item("TotaleRicavo") Is DBNull.Value Then     '---> Se c'è un campo vuoto, sostituisco con zero
                    TotRicavo += 0
                Else
                    TotRicavo += DSArchivioDoc.Tables(0).Rows(i).Item("TotaleRicavo")
                End If
                '---------
            Next

            ' The invoice total is taxable amount plus VAT: 1000 + 220 gives 1220.
            TotFatt = TotImp + TotIVA
            ' Each amount is formatted with the pattern RicavaFormattazioneNumeri builds from the
            ' document-total decimals setting and _TipoValuta, so all five labels share one style.
            lblTotImponibile.Text = Format(TotImp, RicavaFormattazioneNumeri(SQL_intNumDecTotDoc(), _TipoValuta))
            lblTotIVA.Text = Format(TotIVA, RicavaFormattazioneNumeri(SQL_intNumDecTotDoc(), _TipoValuta))
            lblTotaleFatt.Text = Format(TotFatt, RicavaFormattazioneNumeri(SQL_intNumDecTotDoc(), _TipoValuta))
            lblTotaleCosto.Text = Format(TotCosto, RicavaFormattazioneNumeri(SQL_intNumDecTotDoc(), _TipoValuta))
            lblTotaleRicavo.Text = Format(TotRicavo, RicavaFormattazioneNumeri(SQL_intNumDecTotDoc(), _TipoValuta))

            ' Margin percentage is margin over sold amount: TotRicavo 250 and TotVenduto 1000 give
            ' 25, shown with two decimals and a "%" sign. A zero sold amount, including a list
            ' where every TotaleVenduto is null, shows 0 instead of dividing by zero.
            If TotVenduto <> 0 Then
                PercRicavo = (TotRicavo / TotVenduto) * 100
            Else
                PercRicavo = 0
            End If

            lblPercRicavo.Text = FormatNumber(PercRicavo, 2) & "%"
        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Adds up the Quantità column of every detail row of one document and returns 0 for a document
    ''' with no detail rows. The ID is placed inside quotes in the WHERE text passed to
    ''' SQL_DSTabDocumentoDettaglio.
    ''' </summary>
    Public Function TotQtaArticoliPerVendita(ByVal intIDDoc As Integer) As Single
        Dim dsDettDoc As DataSet
        Dim TotArticoliPerVendita As Single
        dsDettDoc = SQL_DSTabDocumentoDettaglio("WHERE IDDocumento = '" & intIDDoc & "'", "IDRiga")

        For i = 0 To dsDettDoc.Tables(0).Rows.Count - 1
            ' The total accumulates in a Single, so fractional quantities such as 1.5 are kept.
            TotArticoliPerVendita += dsDettDoc.Tables(0).Rows(i).Item("Quantità")
        Next

        Return TotArticoliPerVendita

    End Function

    ''' <summary>
    ''' Opens the document-type chooser modelessly with this window as owner, so the archive stays
    ''' usable while the chooser is open and the chooser follows it when it is minimized or closed.
    ''' </summary>
    Private Sub btnNuovo_Click(sender As Object, e As EventArgs) Handles btnNuovo.Click
        Dim frm As New frmTipoDoc()
        frm.Owner = Me
        frm.Show()  'finestra di scelta tipo documento
    End Sub

    ''' <summary>
    ''' Resolves the caption of the clicked menu item to a document type ID, then opens the matching
    ''' new-document window through AperturaForm.
    ''' </summary>
    Private Sub ContextMenuNuovo_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ContextMenuNuovo.ItemClicked
        Dim intTipoDocumento As Integer
        'Modifica: Lo sviluppatore può cambiare il testo passandolinell'elenco sotto questa istruzione 
        Select Case Trim((e.ClickedItem.ToString))
            Case "Fattura Immediata", "Fattura Accompagnatoria"
                intTipoDocumento = 2
            Case Else
                ' The loop does not stop at the first match, so if two rows share a description
                ' the last one wins. With no match the ID stays 0 and reaches Case Else below.
                For i = 0 To DSTipoDocumenti.Tables(0).Rows.Count - 1
                    If DSTipoDocumenti.Tables(0).Rows(i).Item("Descrizione") = Trim((e.ClickedItem.ToString)) Then
                        intTipoDocumento = DSTipoDocumenti.Tables(0).Rows(i).Item("IDTipoDocumento")
                    End If
                Next
        End Select

        ' Each case calls a different AperturaForm opener. Type IDs not listed, and an unresolved
        ' 0, fall to Case Else and open as a generic sales document.
        Select Case intTipoDocumento
            Case 2
                ' Type 2 opens only from the two fixed captions: "FIMM" for one and "FACC" for the
                ' other. If type 2 is reached through a table description with any other caption,
                ' nothing opens.
                If Trim((e.ClickedItem.ToString())) = "Fattura Immediata" Then
                    AperturaForm.NuovoDocumentoDiVendita(Me, intTipoDocumento, "FIMM")
                ElseIf Trim((e.ClickedItem.ToString())) = "Fattura Accompagnatoria" Then
                    AperturaForm.NuovoDocumentoDiVendita(Me, intTipoDocumento, "FACC")
                End If
                Exit Select
            Case 12
                AperturaForm.NuovoDocumentoDiVendita(Me, intTipoDocumento, Nothing)
                Exit Select
            Case 3
                AperturaForm.NuovaFatturaFornitore(Me)
                Exit Select
            Case 8
                ' The counter sale opens in touch layout or in document layout, depending on the
                ' stored state of the chkModalitàTouch setting when the item is clicked.
                If _VisStatoCheckBox("chkModalitàTouch", "") = True Then
                    AperturaForm.NuovaVenditaBanco(Me, "ModalitàTouch")
                Else
                    AperturaForm.NuovaVenditaBanco(Me, "ModalitàDoc")
                End If
                Exit Select
            Case 10  'Ricevimento di Fattura con Carico
                AperturaForm.NuovoRegFattCarico(Me, intTipoDocumento)
                Exit Select
            Case 11
                AperturaForm.NuovoDDTDaFornitore(Me)
                Exit Select
            Case 13
                AperturaForm.NuovaRegNotaAccFornitore(Me)
                Exit Select
            Case 14  'Ricevimento Merce senza Fattura con Carico
                AperturaForm.NuovoRegFattCarico(Me, intTipoDocumento)
                Exit Select
            Case 15
                AperturaForm.NuovoMovCaricoNonFiscale(Me, intTipoDocumento)
                Exit Select
            Case 9
                AperturaForm.NuovoDocumentoDiVendita(Me, intTipoDocumento, Nothing)
                Exit Select
            Case 16  'skeda intervento
                AperturaForm._NuovaskIntervento(Me)
                Exit Select
            Case 17
                AperturaForm.NuovoResoDaCliente(Me, intTipoDocumento)
                Exit Select
            Case Else
                AperturaForm.NuovoDocumentoDiVendita(Me, intTipoDocumento, Nothing)
        End Select

    End Sub

    ''' <summary>
    ''' The three DDT items come from the menu that AnteprimaStampa shows for types 1 and 14. Each
    ''' passes only its layout string, which reaches StampaDocumento unchanged.
    ''' </summary>
    Private Sub MnuDDTClassicoSenzaPrezzi_Click(sender As Object, e As EventArgs) Handles MnuDDTClassicoSenzaPrezzi.Click
        AnteprimaStampaDDT("DDT Classico senza Prezzi")
    End Sub

    Private Sub MnuDDTConPrezzi_Click(sender As Object, e As EventArgs) Handles MnuDDTConPrezzi.Click
        AnteprimaStampaDDT("DDT con Prezzi")
    End Sub

    Private Sub MnuDDTClassicoSenzaPrezzi_StatoConsegna_Click(sender As Object, e As EventArgs) Handles MnuDDTClassicoSenzaPrezzi_StatoConsegna.Click
        AnteprimaStampaDDT("DDT_Classico_senza_Prezzi_statoConsegna")
    End Sub

    ''' <summary>
    ''' Previews the document in the grid's current row as a transport document in the given layout,
    ''' in a modal StampaDoc window. Only the current row is used, not the whole selection.
    ''' </summary>
    Public Sub AnteprimaStampaDDT(ByVal strTipoDDT As String)
        If dgElenco.RowCount = 0 Then
            Exit Sub
        Else
            Dim bitEseguiStampa As Boolean = False
            Dim intIDDoc As Integer
            Dim i As Integer
            Dim index As Integer
            Dim intTipoDoc As Integer

            index = dgElenco.CurrentRow.Index
            intIDDoc = dgElenco.Item("IDDocumento", index).Value

            ' With no document type chosen in cmbTipoDoc there is no type to pass, so the preview
            ' is abandoned without a message.
            If Len2(cmbTipoDoc.Text) = 0 Then
                Exit Sub
            Else
                intTipoDoc = cmbTipoDoc.SelectedValue

                ' The checkbox becomes the 1 or 0 integer that StampaDocumento takes as its
                ' lot-date argument.
                If chkDataProdLottoUgualeDataDoc.Checked = True Then
                    i = 1
                Else
                    i = 0
                End If

                ' bitEseguiStampa holds the setting for VAT-inclusive prices in DDTs and goes in
                ' as StampaDocumento's third argument.
                bitEseguiStampa = _MostraPrzIvatiInDDT()

                Dim frm = New StampaDoc()
                ' Arguments in order: document ID, no document code, price flag, lot-date flag,
                ' type, DDT layout, True for the payment mode, and 0.
                frm.StampaDocumento(intIDDoc, Nothing, bitEseguiStampa, i, intTipoDoc, strTipoDDT, True, 0)
                frm.ShowDialog()

            End If

        End If
    End Sub

    ''' <summary>
    ''' Follows the same flow as AnteprimaStampaDDT for quotes. The code string goes in as the
    ''' document code, the quote price setting replaces the DDT one, and no layout is passed.
    ''' AnteprimaStampa calls it with Nothing.
    ''' </summary>
    Public Sub AnteprimaStampaPreventivi(ByVal strTipoCodPrev As String)

        If dgElenco.RowCount = 0 Then
            Exit Sub
        Else
            Dim bitEseguiStampa As Boolean
            Dim intIDDoc As Integer
            Dim i As Integer
            Dim index As Integer
            Dim intTipoDoc As Integer

            index = dgElenco.CurrentRow.Index
            intIDDoc = dgElenco.Item("IDDocumento", index).Value

            If Len2(cmbTipoDoc.Text) = 0 Then
                Exit Sub
            Else
                intTipoDoc = cmbTipoDoc.SelectedValue

                If chkDataProdLottoUgualeDataDoc.Checked = True Then
                    i = 1
                Else
                    i = 0
                End If

                bitEseguiStampa = _MostraPrzIvatiInPREV()
                Dim frm = New StampaDoc()
                frm.StampaDocumento(intIDDoc, strTipoCodPrev, bitEseguiStampa, i, intTipoDoc, Nothing, True, 0)
                frm.ShowDialog()
            End If
        End If
    End Sub

    Private Sub btnGeneraFatt_Click(sender As Object, e As EventArgs) Handles btnGeneraFatt.Click
        ' The menu appears just below the button: X is the filter panel width plus the button's X,
        ' so a 300-wide panel and a button at 40 give 340. Y is the panel top plus the button
        ' height, in this form's client coordinates.
        Dim intXPosizCont As Integer = FlowPanelFiltri.Width + btnGeneraFatt.Location.X
        Dim intYPosizCont As Integer = FlowPanelFiltri.Location.Y
        Dim mioheight As Integer = btnGeneraFatt.Height
        intYPosizCont = intYPosizCont + mioheight

        ContextMenuTipoFattura.Show(Me, intXPosizCont, intYPosizCont)
    End Sub


    Private Sub btnReportPdf_Click(sender As Object, e As EventArgs) Handles btnReportPdf.Click
        ' Creates the PDF of the selection without sending any e-mail.
        Crea_PDF(False, False)
    End Sub



    Private Sub opzDDTNoFattEmessa_CheckedChanged(sender As Object, e As EventArgs)
        FiltraRecord()
    End Sub


    Private Sub txtNumDocRicevuto_GotFocus(sender As Object, e As EventArgs) Handles txtNumDocRicevuto.GotFocus
        ' The field is yellow while it has focus and turns white again on leaving it.
        YellowColor(txtNumDocRicevuto)
    End Sub

    Private Sub txtNumDocRicevuto_LostFocus(sender As Object, e As EventArgs) Handles txtNumDocRicevuto.LostFocus
        WhiteColor(txtNumDocRicevuto)
    End Sub

    Private Sub txtNumDocRicevuto_TextChanged(sender As Object, e As EventArgs) Handles txtNumDocRicevuto.TextChanged
        ' The list is refiltered on every keystroke, so typing a six-character number runs
        ' FiltraRecord six times.
        FiltraRecord()
    End Sub

    Private Sub LinkAnnullaFiltro_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkAnnullaFiltro.LinkClicked
        ' Only the operator filter is cleared. The other filter fields keep their values when the
        ' list is refiltered.
        cmbOperatore.Text = Nothing
        FiltraRecord()
    End Sub

    Private Sub cmbOperatore_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbOperatore.SelectionChangeCommitted
        FiltraRecord()
    End Sub

    Private Sub lblNomeCassaCorrente_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblNomeCassaCorrente.LinkClicked
        'legge dal file di configurazione quale cassa è stata scelta
        txtPostazioneVendita.Text = Trim(_IdentificativoCASSA())
    End Sub

    ''' <summary>
    ''' Previews the current row, or passes a multi-row selection to the printer-choice window.
    ''' </summary>
    Private Sub btnAnteprimaStampa_Click(sender As Object, e As EventArgs) Handles btnAnteprimaStampa.Click
        Dim intTipoDoc As Integer
        Dim index As Integer
        Dim myIDDoc As Integer
        Dim strTipofatt As String
        Dim intDataProdLottoUgualeDataDoc As Integer

        If dgElenco.RowCount = 0 Then
            Exit Sub
        Else
            index = dgElenco.CurrentRow.Index
            ' intIDDoc is not declared in this method. The ID goes into an outer variable that
            ' Crea_PDF also writes.
            intIDDoc = dgElenco.Item("IDDocumento", index).Value

            If Len2(cmbTipoDoc.Text) = 0 Then
                Exit Sub
            Else
                intTipoDoc = cmbTipoDoc.SelectedValue

                ' The collection is emptied first so that IDs from an earlier action are not mixed
                ' in. It is then filled from every selected row, in SelectedRows order.
                CollectionDocSelect.Clear()

                For i = 0 To dgElenco.SelectedRows.Count - 1
                    myIDDoc = dgElenco.SelectedRows.Item(i).Cells("IDDocumento").Value
                    CollectionDocSelect.Add(myIDDoc, Nothing, Nothing, Nothing)
                Next

                If chkDataProdLottoUgualeDataDoc.Checked = True Then
                    intDataProdLottoUgualeDataDoc = 1
                Else
                    intDataProdLottoUgualeDataDoc = 0
                End If

                ' The document code is read from the current row even when several rows are
                ' selected, and only the single-document path below uses it.
                strTipofatt = dgElenco.Item("CodDocumento", index).Value.ToString

                ' With more than one selected document, the printer-choice window gets the type,
                ' the collection and the lot-date flag. The collection is then cleared and the
                ' method stops.
                If CollectionDocSelect.Count > 1 Then
                    'apre la finestra maschera di scelta stampante
                    Dim c = CollectionDocSelect
                    AperturaForm.ApriSceltaStampante(Me, intTipoDoc, c, intDataProdLottoUgualeDataDoc, "")
                    CollectionDocSelect.Clear()
                    Exit Sub
                End If

                ' With one selected row the current row is normally that same row, so it is the
                ' row that gets previewed.
                AnteprimaStampa(intTipoDoc, intIDDoc, strTipofatt, intDataProdLottoUgualeDataDoc)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Chooses the preview by document type, and each type reads its own price setting. Types 2, 7,
    ''' 12 and 9 first ask which payments to print. Type IDs not listed do nothing.
    ''' </summary>
    Public Sub AnteprimaStampa(ByVal intIDTipoDoc As Integer, ByVal intIDDoc As Integer, ByVal strTipofatt As String, ByVal intDataProdLottoUgualeDataDoc As Integer)
        Dim bitMostraPrezziUnitari As Boolean

        Select Case intIDTipoDoc
            ' DDT types do not print here. They open the layout menu under the preview button, and
            ' the chosen item runs AnteprimaStampaDDT on the current row without the arguments
            ' given to this method.
            Case 1, 14
                'PULSANTE ANTEPRIME DDT
                Dim intXPosizCont As Integer = btnAnteprimaStampa.Location.X
                Dim intYPosizCont As Integer = panelPulsanti.Location.Y
                Dim mioheight As Integer = btnAnteprimaStampa.Height
                intYPosizCont = intYPosizCont + mioheight

                ContextMenuAnteprimaDDT.Show(Me, intXPosizCont, intYPosizCont)
            Case 2 '---> Fatture
                bitMostraPrezziUnitari = _MostraPrzIvatiInFattureV()
                ' The answer from SceltaStampaPagamentiAggiornati becomes StampaDocumento's
                ' seventh argument. Types that skip the question always pass True.
                Dim bitModalitàDiStampa As Boolean = SceltaStampaPagamentiAggiornati()

                Dim frm = New StampaDoc()
                frm.StampaDocumento(intIDDoc, strTipofatt, bitMostraPrezziUnitari, intDataProdLottoUgualeDataDoc,
                                    intIDTipoDoc, Nothing, bitModalitàDiStampa, 0)
                frm.ShowDialog()
            Case 7
                Dim bitModalitàDiStampa As Boolean = SceltaStampaPagamentiAggiornati()

                bitMostraPrezziUnitari = _MostraPrzIvatiInFattProforma()


                Dim frm = New StampaDoc()
                frm.StampaDocumento(intIDDoc, strTipofatt, bitMostraPrezziUnitari, intDataProdLottoUgualeDataDoc,
                                    intTipoDocumento, Nothing, bitModalitàDiStampa, 0)
                frm.ShowDialog()
            Case 12
                Dim bitModalitàDiStampa As Boolean = SceltaStampaPagamentiAggiornati()

                bitMostraPrezziUnitari = _MostraPrzIvatiInNC()

                Dim frm = New StampaDoc()
                frm.StampaDocumento(intIDDoc, strTipofatt, bitMostraPrezziUnitari, intDataProdLottoUgualeDataDoc,
                                    intIDTipoDoc, Nothing, bitModalitàDiStampa, 0)
                frm.ShowDialog()
            Case 4 '---> Corrispettivi
                bitMostraPrezziUnitari = False

                Dim frm = New StampaDoc()
                frm.StampaDocumento(intIDDoc, strTipofatt, bitMostraPrezziUnitari, intDataProdLottoUgualeDataDoc,
                                    intIDTipoDoc, Nothing, True, 0)
                frm.ShowDialog()
            Case 5 '---> Ordini Cliente
                bitMostraPrezziUnitari = _MostraPrzIvatiInOrdiniV()

                Dim frm = New StampaDoc()
                frm.StampaDocumento(intIDDoc, strTipofatt, bitMostraPrezziUnitari, intDataProdLottoUgualeDataDoc,
                                    intIDTipoDoc, Nothing, True, 0)
                frm.ShowDialog()
            Case 6 '---> Preventivi
                ' Quotes go through AnteprimaStampaPreventivi with no code, so strTipofatt and the
                ' lot-date argument given here are not used. That method reads the ID and the
                ' lot-date checkbox again itself.
                AnteprimaStampaPreventivi(Nothing)

            Case 8 '---> Scontrini B.O.
                bitMostraPrezziUnitari = _MostralPrzIvatiInVB()

                ' Type 8 uses StampaVB instead of StampaDoc, and only the ID and the price setting
                ' are passed.
                Dim frm = New StampaVB()
                frm.Stampa_VB(intIDDoc, bitMostraPrezziUnitari, 0)
                frm.ShowDialog()

            Case 9

                Dim bitModalitàDiStampa As Boolean = SceltaStampaPagamentiAggiornati()

                Dim frm = New StampaDoc()
                ' For type 9 no price setting is read, so the price flag stays at its default
                ' False.
                frm.StampaDocumento(intIDDoc, strTipofatt, bitMostraPrezziUnitari, intDataProdLottoUgualeDataDoc,
                                    intTipoDocumento, Nothing, bitModalitàDiStampa, 0)
                frm.ShowDialog()
            Case 16

                bitMostraPrezziUnitari = False

                Dim frm = New StampaDoc()
                frm.StampaDocumento(intIDDoc, "", bitMostraPrezziUnitari, intDataProdLottoUgualeDataDoc,
                                    intTipoDocumento, Nothing, True, 0)
                frm.ShowDialog()


            Case 3, 10, 11, 13, 15, 17, 21
                ' These types print with no document code and no prices, and the lot-date option
                ' is forced to 0 whatever the checkbox says.
                intDataProdLottoUgualeDataDoc = 0
                bitMostraPrezziUnitari = False
                Dim frm = New StampaDoc()
                frm.StampaDocumento(intIDDoc, "", bitMostraPrezziUnitari, intDataProdLottoUgualeDataDoc,
                                    intTipoDocumento, Nothing, True, 0)
                frm.ShowDialog()

        End Select


    End Sub

    ''' <summary>
    ''' Asks which payments to print. Yes returns True, meaning the updated payments. Any other
    ''' answer returns False, meaning the payments of the invoice as issued.
    ''' </summary>
    Public Function SceltaStampaPagamentiAggiornati() As Boolean

        If MessageBox.Show("Selezionare il tipo di pagamenti da visualizzare" & vbNewLine & vbNewLine &
                    "SI: Stampa in Fattura pagamenti aggiornati " & vbNewLine &
                    "NO: Stampa i pagamenti della fattura emessa e consegnata", "Scelta Stampa", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then


            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' With several selected documents it offers a menu of single or grouped e-mail. With one
    ''' selected document it creates the PDF and mails it directly.
    ''' </summary>
    Private Sub btnInviaMail_Click(sender As Object, e As EventArgs) Handles btnInviaMail.Click
        Dim myIDDoc As Integer

        CollectionDocSelect.Clear()

        If dgElenco.RowCount = 0 Then
            Exit Sub
        Else
            '---------- se ho fatto una MultiSelezione di righe--------------------------
            For i = 0 To dgElenco.SelectedRows.Count - 1
                ' The collection is filled here only to count the selection. The menu handlers and
                ' Crea_PDF read the grid selection again themselves.
                myIDDoc = dgElenco.SelectedRows.Item(i).Cells("IDDocumento").Value
                CollectionDocSelect.Add(myIDDoc, Nothing, Nothing, Nothing)
            Next

            If CollectionDocSelect.Count > 1 Then

                Dim intXPosizCont As Integer = FlowPanelFiltri.Width + btnInviaMail.Location.X
                Dim intYPosizCont As Integer = FlowPanelFiltri.Location.Y
                Dim mioheight As Integer = btnInviaMail.Height
                intYPosizCont = intYPosizCont + mioheight

                ' Show does not wait for a choice, so the Clear below runs while the menu is still
                ' open. The handlers do not need the collection to be filled, because they rebuild
                ' what they use.
                ContextMenuPdfEmail.Show(Me, intXPosizCont, intYPosizCont)
            Else
                Crea_PDF(True, False)
            End If

            CollectionDocSelect.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Builds a two-table DataSet from the selected rows and passes it to Crea_PDF_Multipli with
    ''' the e-mail flag on. TabDocumenti lists each document with its customer, and TabClienti lists
    ''' each customer once.
    ''' </summary>
    Private Sub MnuInviaEmailPdfSingola_Click(sender As Object, e As EventArgs) Handles MnuInviaEmailPdfSingola.Click
        If dgElenco.RowCount = 0 Then
            Exit Sub
        Else

            Dim IDDocumento As Integer
            Dim intIDAnagrafica As Integer

            Dim DsEmailDaInviare As New DataSet
            Dim DtTabDoc As New DataTable("TabDocumenti")
            Dim DtTabClienti As New DataTable("TabClienti")
            Dim DrTabDoc As DataRow
            Dim DrTabClienti As DataRow

            DtTabDoc.Columns.Add(New DataColumn("IDDocumento", GetType(Integer)))
            DtTabDoc.Columns.Add(New DataColumn("IDAnagrafica", GetType(Integer)))
            DtTabClienti.Columns.Add(New DataColumn("IDAnagrafica", GetType(Integer)))

            ' TabClienti is added first, so it is table 0 and TabDocumenti is table 1.
            DsEmailDaInviare.Tables.Add(DtTabClienti)
            DsEmailDaInviare.Tables.Add(DtTabDoc)

            For Each row As DataGridViewRow In dgElenco.SelectedRows
                IDDocumento = row.Cells("IDDocumento").Value
                intIDAnagrafica = row.Cells("IDAnagrafica").Value

                DrTabDoc = DtTabDoc.NewRow()
                DrTabDoc("IDDocumento") = IDDocumento
                DrTabDoc("IDAnagrafica") = intIDAnagrafica
                DtTabDoc.Rows.Add(DrTabDoc)

                '---> Inserisco IDAnagrafica senza ripetizioni
                Dim query = From row1 In DsEmailDaInviare.Tables("TabClienti").Select(("IDAnagrafica  = '" & intIDAnagrafica & "'")) ' la riga della tabella .Select(nome colonna con valore dek campo)
                ' The Select filter finds rows that already hold this customer, and only a new
                ' customer gets a row. For example, documents 10 and 11 of customer 5 and document
                ' 12 of customer 7 give three TabDocumenti rows and two TabClienti rows, 5 and 7.
                If query.Count = 0 Then

                    DrTabClienti = DtTabClienti.NewRow()
                    DrTabClienti("IDAnagrafica") = intIDAnagrafica
                    DtTabClienti.Rows.Add(DrTabClienti)
                End If
            Next

            Crea_PDF_Multipli(True, DsEmailDaInviare)
        End If

    End Sub

    Private Sub MnuInviaEmailPdfMultipla_Click(sender As Object, e As EventArgs) Handles MnuInviaEmailPdfMultipla.Click
        ' Takes the same PDF path as a single send, with both Crea_PDF flags set to True.
        Crea_PDF(True, True)
    End Sub

    ''' <summary>
    ''' Collects the selected documents, orders them with OrdinaCollection, and passes them to
    ''' visRegDocPDF together with the current row's ID and type. visRegDocPDF also receives both
    ''' flags unchanged.
    ''' </summary>
    Private Sub Crea_PDF(ByVal bitInviaEmailDOpoPDF As Boolean, ByVal bitInviaEmailAlCommercialista As Boolean)
        CollectionDocSelect.Clear()

        If dgElenco.RowCount = 0 Then
            ' An empty grid is reported with a message. A missing document type, lower down, ends
            ' the method silently.
            MessageBox.Show("Nessun Documento selezionato! " & vbNewLine & "Impossibile creare il file pdf!", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            Dim bitmostraprezziunitari As Boolean
            Dim index As Integer = dgElenco.CurrentRow.Index

            Dim intTipoDoc As Integer
            Dim i As Integer

            ' The current row's ID goes into the same outer intIDDoc that btnAnteprimaStampa_Click
            ' sets.
            intIDDoc = dgElenco.Item("IDDocumento", index).Value

            If Len2(cmbTipoDoc.Text) = 0 Then
                Exit Sub
            Else
                intTipoDoc = cmbTipoDoc.SelectedValue

                '----- inserisco i documenti selezionati nella collection -----
                For Each row As DataGridViewRow In dgElenco.SelectedRows
                    ' The whole selection reaches visRegDocPDF through the collection, alongside
                    ' the current row's ID.
                    Dim IDDocumento As Integer = row.Cells("IDDocumento").Value
                    CollectionDocSelect.Add(IDDocumento, Nothing, Nothing, Nothing)
                Next

                ' Stops here when no row is selected, for example when there is a current row but
                ' no selection.
                If CollectionDocSelect.Count = 0 Then Exit Sub
                OrdinaCollection(CollectionDocSelect)
                '------

                Dim c As Object = CollectionDocSelect

                ' The lot-date flag comes from the stored setting _DataProdLottoUgualeADataDoc,
                ' not from the checkbox that the preview methods read.
                If _DataProdLottoUgualeADataDoc() = True Then
                    i = 1
                Else
                    i = 0
                End If

                ' Types not listed below create no PDF and show no message.
                Select Case intTipoDoc
                    Case 1, 3, 13, 14  '---> Bolla, Fattura da Fornitore, Nota di Accredito
                        ' These types pass the price flag at its default False.
                        visRegDocPDF(Me, intTipoDoc, intIDDoc, "", "", "", bitmostraprezziunitari, c, i, bitInviaEmailDOpoPDF, bitInviaEmailAlCommercialista)
                    Case 2 '---> Fatture
                        bitmostraprezziunitari = _MostraPrzIvatiInFattureV()
                        ' Only type 2 passes a document code, read from the current row's
                        ' CodDocumento.
                        Dim strTipofatt As String = dgElenco.Item("CodDocumento", index).Value.ToString
                        visRegDocPDF(Me, intTipoDoc, intIDDoc, strTipofatt, "", "", bitmostraprezziunitari, c, i, bitInviaEmailDOpoPDF, bitInviaEmailAlCommercialista)
                    Case 7
                        bitmostraprezziunitari = _MostraPrzIvatiInFattProforma()
                        visRegDocPDF(Me, intTipoDoc, intIDDoc, "", "", "", bitmostraprezziunitari, c, i, bitInviaEmailDOpoPDF, bitInviaEmailAlCommercialista)
                    Case 12
                        bitmostraprezziunitari = _MostraPrzIvatiInNC()
                        visRegDocPDF(Me, intTipoDoc, intIDDoc, "", "", "", bitmostraprezziunitari, c, i, bitInviaEmailDOpoPDF, bitInviaEmailAlCommercialista)
                    Case 4 'corrispettivi
                        bitmostraprezziunitari = False
                        visRegDocPDF(Me, intTipoDoc, intIDDoc, "", "", "", bitmostraprezziunitari, c, i, bitInviaEmailDOpoPDF, bitInviaEmailAlCommercialista)
                    Case 5 '---> Ordini Cliente
                        bitmostraprezziunitari = False
                        visRegDocPDF(Me, intTipoDoc, intIDDoc, "", "", "", bitmostraprezziunitari, c, i, bitInviaEmailDOpoPDF, bitInviaEmailAlCommercialista)
                    Case 6 '---> Preventivi
                        bitmostraprezziunitari = _MostraPrzIvatiInPREV()

                        visRegDocPDF(Me, intTipoDoc, intIDDoc, "", "", "", bitmostraprezziunitari, c, i, bitInviaEmailDOpoPDF, bitInviaEmailAlCommercialista)

                    Case 9
                        bitmostraprezziunitari = _MostraPrzIvatiInRicFisc()
                        visRegDocPDF(Me, intTipoDocumento, intIDDoc, "", "", "", bitmostraprezziunitari, c, i, bitInviaEmailDOpoPDF, bitInviaEmailAlCommercialista)
                    Case 16 '---> Skeda Intervento

                        bitmostraprezziunitari = _MostraPrzIvatiInSkInterv()
                        visRegDocPDF(Me, intTipoDocumento, intIDDoc, "", "", "", bitmostraprezziunitari, c, i, bitInviaEmailDOpoPDF, bitInviaEmailAlCommercialista)
                End Select
            End If
        End If
    End Sub

End Class
