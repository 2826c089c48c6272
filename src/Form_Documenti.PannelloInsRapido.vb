Imports System.Data.OleDb
Imports ClosedXML.Excel
Imports Zen.Barcode
Imports Newtonsoft.Json
Imports System.Management
Partial Public Class Form_Documenti
    Inherits System.Windows.Forms.Form

    Public bitAvviaFiltro As Boolean

    Dim intIDArtAssociato As Int32
    Dim intIDDocumento As Integer
    Dim intIDArticolo As Int32
    Dim intTipoDocumento As Integer
    Public Registra As Boolean
    Dim insPrzManuale As Boolean
    Dim valPrz4decManuale_textBox As Decimal
    Dim valPrzManualeIvato As Decimal

    ''' <summary>
    ''' Reformats the net price when the field loses focus, then recomputes the VAT-inclusive price
    ''' and the 4-decimal net price. The three price boxes always end up consistent with one VAT
    ''' code.
    ''' </summary>
    Private Sub txtPrezzo_LostFocus(sender As Object, e As EventArgs) Handles txtPrezzo.LostFocus
        WhiteColor(txtPrezzo)
        ' A dot pasted as a decimal point becomes the comma that the parsing (current culture)
        ' and the KeyPress filter expect, so "12.5" becomes "12,5" before parsing. Dots of a
        ' formatted price, such as "1.000,00" or "1.000", are thousand separators and are kept.
        If InStr(txtPrezzo.Text, ",") = 0 And Len(txtPrezzo.Text) - InStrRev(txtPrezzo.Text, ".") <> 3 Then txtPrezzo.Text = txtPrezzo.Text.Replace(".", ",")
        Dim curPrezzo As Decimal
        If VerificaLunghezzaNulla.Len2(txtPrezzo.Text) <> 0 Then
            ' A lone comma or minus sign, or any other text that is not a number such as "-,",
            ' counts as zero instead of throwing.
            If txtPrezzo.Text = "," Then
                curPrezzo = 0
            ElseIf txtPrezzo.Text = "-" Then
                curPrezzo = 0
            ElseIf Not Decimal.TryParse(txtPrezzo.Text, System.Globalization.NumberStyles.Any, System.Globalization.CultureInfo.CurrentCulture, curPrezzo) Then
                curPrezzo = 0
            End If
        Else
            curPrezzo = 0
        End If
        Dim intIDArt As Integer
        If VerificaLunghezzaNulla.Len2(txtIDArticolo.Text) = 0 Then
            intIDArt = 0
        Else
            intIDArt = CInt(txtIDArticolo.Text)
        End If
        ' The VAT code comes from the loaded article. With no article in txtIDArticolo the lookup
        ' runs with ID 0.
        Dim intIDCodIva As Integer = SQL_RecuperaIDCodIvaArt(intIDArt)
        ' When txtPrz4Dec is empty, the gross price is built from the value just typed. Otherwise
        ' it is built from the unrounded 4-decimal net. KeyPress clears txtPrz4Dec in net mode, so
        ' a freshly typed net price always wins here.
        If VerificaLunghezzaNulla.Len2(txtPrz4Dec.Text) = 0 Then
            txtPrezzoIvato.Text = FormatNumber(CalcoloIVA(curPrezzo, intIDCodIva), SQL_intNumDecPrz)
        Else
            txtPrezzoIvato.Text = FormatNumber(CalcoloIVA(CDec(txtPrz4Dec.Text), intIDCodIva), SQL_intNumDecPrz)
        End If
        txtPrezzo.Text = FormatNumber(curPrezzo, SQL_intNumDecPrz)
        ' The 4-decimal net is derived back from the rounded gross, not copied from txtPrezzo. Its
        ' last decimals can therefore differ slightly from the typed net.
        txtPrz4Dec.Text = FormatNumber(scorporoIVA(CDec(txtPrezzoIvato.Text), intIDCodIva), 4)
    End Sub

    ''' <summary>
    ''' Looks up an article by code when Return is pressed. It opens a selection dialog, offers
    ''' registration, or loads the single match into the quick-entry fields.
    ''' </summary>
    Private Sub txtCodArticolo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodArticolo.KeyDown
        If VerificaInserimentoNominativo() Then
            ' This check runs for every key, not only Return. An empty code just keeps the focus
            ' on the field.
            If VerificaLunghezzaNulla.Len2(txtCodArticolo.Text) = 0 Then
                txtCodArticolo.Focus()
                Exit Sub
            End If
            Dim cmDb As Integer
            cmDb = Convert.ToInt32(cmbListino.SelectedValue)
            If e.KeyCode = Keys.Return Then
                If Not SQL_VerEsistenzaCodArt(Trim(txtCodArticolo.Text), Nothing, Nothing) Then
                    ' With no exact match, codes that start with the typed text are listed with
                    ' the "starts with" option preset. The method returns after the dialog, so the
                    ' registration prompt only appears when nothing even begins with the code.
                    If SQL_VerEsistenzaCodArtCheIniziaPer(Trim(txtCodArticolo.Text)) Then
                        Dim frmSel As New selezionaArt
                        frmSel.Owner = Me
                        frmSel.opzCheInizianoPer.Checked = True
                        frmSel.DocAttivo(intTipoDocumento, opzInsPrzIvato.Checked, cmDb, Trim(txtCodArticolo.Text), Nothing)
                        frmSel.Text = My.Application.Info.Title & " - Elenco Articoli"
                        If Trim(txtCodArticolo.Text) <> Nothing Then
                            frmSel.txtCodArticolo.Focus()
                        End If
                        frmSel.ShowDialog()
                        frmSel.Dispose()
                        txtCodArticolo.Focus()
                        Exit Sub
                    End If
                    ' Answering Yes hands the code and document type to the registration routine,
                    ' which both creates the article and adds it to this document.
                    If MessageBox.Show("Codice articolo non trovato. " & vbCrLf & "Si desidera Registrare un Nuovo Articolo e inserirlo nel documento?" & vbCrLf & "Si: Registra e inserisci " & vbCrLf & "No: Chiudi", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        Dim strCodArt As String = Trim(txtCodArticolo.Text)
                        AperturaForm.RegistraEInserisciArticoloInDocumento(Me, intTipoDocumento, strCodArt)
                        Exit Sub
                    End If
                Else
                    ' Several articles can share the same code. When more than one row matches,
                    ' the user picks one from the "equal to" list instead of the first being taken
                    ' silently.
                    If cl._sqlScalar_int("SELECT COUNT (*) FROM ARTICOLI WHERE CodiceArticolo = '" & Replace(Trim(txtCodArticolo.Text), "'", "''") & "'", Nothing) > 1 Then
                        Dim frmSel As New selezionaArt
                        frmSel.Owner = Me
                        frmSel.opzUgualeACodArt.Checked = True
                        frmSel.DocAttivo(intTipoDocumento, opzInsPrzIvato.Checked, cmDb, Trim(txtCodArticolo.Text), Nothing)
                        frmSel.Text = My.Application.Info.Title & " - Elenco Articoli"
                        If Trim(txtCodArticolo.Text) <> Nothing Then
                            frmSel.txtCodArticolo.Focus()
                        End If
                        frmSel.ShowDialog()
                        frmSel.Dispose()
                        Exit Sub
                    End If
                    ' Exactly one match: its ID fills the form field, its description is shown,
                    ' and txtInserimentorapido loads the rest of the quick-entry data for that ID.
                    Dim strCodArt As String = Trim(txtCodArticolo.Text)
                    intIDArticolo = SQL_RicavaIDDaCodArt(strCodArt)
                    txtDescrArticolo.Text = Trim(cl.sqlScalar_str("SELECT Descrizione FROM ARTICOLI WHERE IDArticolo = '" & intIDArticolo & "'"))
                    txtInserimentorapido(intIDArticolo)
                    txtQta.Focus()
                    txtQta.Focus()
                    ' Records the field that started the entry, so the Return handlers can send
                    ' focus back to the code box after the line is added.
                    txtFocusSu.Text = "txtCodArticolo"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Return in the quantity box adds the line. The two price boxes share this same logic.
    ''' </summary>
    Private Sub txtQta_KeyDown(sender As Object, e As KeyEventArgs) Handles txtQta.KeyDown
        If e.KeyCode = Keys.Tab Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
        If e.KeyCode = Keys.Return Then
            ' The manual-price values must be stored before the add, because
            ' AggiungiDaPannelloInsRapido then blanks the price fields.
            ValorizzaVariabiliPrzManuali()
            AggiungiDaPannelloInsRapido()
            ' txtFocusSu names the field the entry began from. The barcode box is also emptied so
            ' the next scan starts clean, and any other value falls back to the code box.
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
    ''' Same add-on-Return behaviour as txtQta_KeyDown, triggered from the net price box.
    ''' </summary>
    Private Sub txtPrezzo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPrezzo.KeyDown
        If e.KeyCode = Keys.Tab Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
        If e.KeyCode = Keys.Return Then
            ValorizzaVariabiliPrzManuali()
            AggiungiDaPannelloInsRapido()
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
    ''' Same add-on-Return behaviour as txtQta_KeyDown, triggered from the VAT-inclusive price box.
    ''' </summary>
    Private Sub txtPrezzoIvato_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPrezzoIvato.KeyDown
        If e.KeyCode = Keys.Tab Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
        If e.KeyCode = Keys.Return Then
            ValorizzaVariabiliPrzManuali()
            AggiungiDaPannelloInsRapido()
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
    ''' Resolves the VAT code for the current line, fills whichever price box the user did not type
    ''' in, and stores both prices in valPrz4decManuale_textBox and valPrzManualeIvato.
    ''' </summary>
    Public Sub ValorizzaVariabiliPrzManuali()
        Dim curPrezzo As Decimal
        Dim curPrzIvato As Decimal
        ' This local variable shadows the form field of the same name, so this method never
        ' changes the form's intIDArticolo.
        Dim intIDArticolo As Integer
        If VerificaLunghezzaNulla.Len2(txtIDArticolo.Text) = 0 Then
            intIDArticolo = 0
        Else
            intIDArticolo = txtIDArticolo.Text
        End If
        Dim intIDCodIva As Integer
        Dim cmDb As Integer
        cmDb = Convert.ToInt32(cmbListino.SelectedValue)
        Dim bytSelezionataIVA As Boolean
        ' If the customer record has SelezionataIVA set, the customer's default VAT code applies.
        ' Otherwise ClassUltimoPrezzo derives it from the document options for this document type.
        bytSelezionataIVA = cl.sqlScalar_bit("SELECT SelezionataIVA FROM ANAGRAFICA WHERE IDAnagrafica = '" & intIDCliente & "'")
        If bytSelezionataIVA = True Then
            intIDCodIva = SQL_IvaPredefinitaCliente(intIDCliente)
        Else
            Dim _cl_UP As New ClassUltimoPrezzo
            _cl_UP.IntTipoDocumento = intTipoDocumento
            ' The same anagrafica ID is given as both customer and supplier, so the lookup works
            ' for sales and purchase documents alike. Convert.ToInt32 throws if txtIDAnagrafica is
            ' empty.
            _cl_UP.IntIDCliente = Convert.ToInt32(txtIDAnagrafica.Text)
            _cl_UP.IntIDFornitore = Convert.ToInt32(txtIDAnagrafica.Text)
            _cl_UP.IntIDArticolo = intIDArticolo
            _cl_UP.BitIVAPredefinita = bytSelezionataIVA
            _cl_UP.IntIDListino = cmDb
            _cl_UP.RecuperaValoreIdCodIvaDaOpzDocumenti(intTipoDocumento)
            intIDCodIva = _cl_UP.IntIDCIva
        End If
        ' In VAT-inclusive mode the gross price is the source: the net price is separated from it,
        ' and txtPrezzo shows that net rounded to SQL_intNumDecPrz decimals.
        If opzInsPrzIvato.Checked = True Then
            If VerificaLunghezzaNulla.Len2(txtPrezzoIvato.Text) = 0 Then
                curPrzIvato = 0
            Else
                curPrzIvato = Convert.ToDecimal(txtPrezzoIvato.Text)
            End If
            txtPrz4Dec.Text = scorporoIVA(curPrzIvato, intIDCodIva)
            txtPrezzo.Text = FormatNumber(txtPrz4Dec.Text, SQL_intNumDecPrz)
        Else
            If VerificaLunghezzaNulla.Len2(txtPrezzo.Text) = 0 Then
                curPrezzo = 0
            Else
                curPrezzo = txtPrezzo.Text
            End If
            ' In net mode the typed net is copied unrounded into txtPrz4Dec, and the gross price
            ' is computed from it.
            txtPrz4Dec.Text = curPrezzo
            txtPrezzoIvato.Text = FormatNumber(CalcoloIVA(txtPrz4Dec.Text, intIDCodIva), SQL_intNumDecPrz)
        End If

        ' Empty boxes count as zero, so the stored manual prices are always set, even when nothing
        ' was typed.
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
    ''' <summary>
    ''' Filters keystrokes in the net price box, allowing digits, one decimal comma, one minus sign
    ''' and editing keys.
    ''' </summary>
    Private Sub txtPrezzo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPrezzo.KeyPress
        Dim localKeyAscii As Short
        localKeyAscii = Asc(e.KeyChar)
        ' Character codes below 48 ('0') are rejected except 8 (backspace), 24, 44 (','), 45 ('-')
        ' and 46 ('.'). Codes above 57 ('9') are rejected too. For example, 'a' (97) becomes 0.
        If localKeyAscii < 48 And localKeyAscii <> 24 And localKeyAscii <> 8 And localKeyAscii <> 44 And localKeyAscii <> 45 And localKeyAscii <> 46 Then
            localKeyAscii = 0
        Else
            If localKeyAscii > 57 Then
                localKeyAscii = 0
            End If
        End If
        ' A dot is turned into a comma before the duplicate check. So with "12,5" already in the
        ' box, typing '.' is rejected like a second comma.
        If e.KeyChar = "." Then
            localKeyAscii = 44
        End If
        If localKeyAscii = 44 And txtPrezzo.Text.IndexOf(",") >= 0 Then
            localKeyAscii = 0
        End If
        ' Only one minus sign is accepted, wherever it already sits in the text.
        If localKeyAscii = 45 And txtPrezzo.Text.IndexOf("-") >= 0 Then
            localKeyAscii = 0
        End If
        ' Rejected keys are replaced by Chr(0) rather than marked as handled.
        e.KeyChar = Chr(localKeyAscii)
        ' In net mode, any keystroke clears the 4-decimal net, so LostFocus and the VAT
        ' calculation use the newly typed price.
        If opzInsPrzIvato.Checked = False Then txtPrz4Dec.Text = Nothing
    End Sub

    ''' <summary>
    ''' Return in the warehouse list moves to the next control, the same as Tab.
    ''' </summary>
    Private Sub cmbMagazzino_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbMagazzino.KeyDown
        If e.KeyCode = Keys.Return Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds the line from the button, then returns focus to the description box.
    ''' </summary>
    Private Sub btnAggiungiAlDoc_Click(sender As Object, e As EventArgs) Handles btnAggiungiAlDoc.Click
        ValorizzaVariabiliPrzManuali()
        AggiungiDaPannelloInsRapido()
        txtDescrArticolo.Focus()
    End Sub

    ''' <summary>
    ''' Adds an article linked to another article. The flags are set for the duration of the add and
    ''' cleared again whether VerificaTipologiaArt succeeds or throws.
    ''' </summary>
    Public Sub AggiungiArticoloAssociato(intIDArt As Integer, intIDMag As Integer, valQta As Single, _intIDArtAssociato As Int32)
        Try
            If Not VerificaInserimentoNominativo() Then
                Return
            End If
            IntArticoloAssociato = 1
            intIDArtAssociato = _intIDArtAssociato
            VerificaTipologiaArt(intIDArt, intIDMag, valQta)
            IntArticoloAssociato = 0
            intIDArtAssociato = 0
        Catch ex As Exception
            IntArticoloAssociato = 0
            intIDArtAssociato = 0
            MessageBox.Show(ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Validates the quick-entry fields, adds the line through VerificaTipologiaArt, and resets the
    ''' panel for the next article.
    ''' </summary>
    Public Sub AggiungiDaPannelloInsRapido()
        If Not VerificaInserimentoNominativo() Then
            Return
        End If
        Dim intIDMagazzino As Int32
        Dim valQta As Single
        ' insPrzManuale is True while this add runs, and it is set back to False on the early
        ' exits.
        insPrzManuale = True
        If VerificaLunghezzaNulla.Len2(txtDescrArticolo.Text) = 0 Then
            MessageBoxAutoClose.Show("Inserire la descrizione!", "attenzione")
            txtDescrArticolo.Focus()
            insPrzManuale = False
            Exit Sub
        End If
        ' A description alone is not enough: the line needs an article ID, which the code lookup
        ' or the selection dialog fills in.
        If VerificaLunghezzaNulla.Len2(txtIDArticolo.Text) = 0 Then
            MessageBoxAutoClose.Show("Articolo non caricato correttamente.", "attenzione")
            txtDescrArticolo.Focus()
            insPrzManuale = False
            Exit Sub
        End If
        intIDMagazzino = cmbMagazzino.SelectedValue
        ' An empty quantity is passed as 0. Any other text must convert to Single or an exception
        ' is thrown.
        If VerificaLunghezzaNulla.Len2(txtQta.Text) = 0 Then
            valQta = 0
        Else
            valQta = Convert.ToSingle(txtQta.Text)
        End If
        intIDArticolo = Convert.ToInt32(txtIDArticolo.Text)
        VerificaTipologiaArt(intIDArticolo, intIDMagazzino, valQta)
        txtCodArticolo.Text = Nothing
        txtCodMultiplo.Text = Nothing
        ' bitAvviaFiltro stays False while the entry fields are blanked, and is set to True only
        ' after the reset.
        bitAvviaFiltro = False
        txtDescrArticolo.Text = Nothing
        txtIDArticolo.Text = Nothing
        ' Resets the prices to zero at their display precision: 4 decimals for the net and
        ' SQL_intNumDecPrz for the other two. The quantity goes back to 1.
        txtPrz4Dec.Text = FormatNumber(0, 4)
        txtPrezzo.Text = FormatNumber(0, SQL_intNumDecPrz)
        txtPrezzoIvato.Text = FormatNumber(0, SQL_intNumDecPrz)
        txtQta.Text = "1"
        txtDescrArticolo.Focus()
        insPrzManuale = False
        bitAvviaFiltro = True
        Dim lngMagDef As Integer
        ' After every add the warehouse returns to the default in TAB_PARAMETRI, or to warehouse 1
        ' when that default is 0.
        lngMagDef = cl._sqlScalar_int("SELECT IDMagazzinoPredef FROM TAB_PARAMETRI", Nothing)
        If lngMagDef <> 0 Then
            cmbMagazzino.SelectedValue = lngMagDef
        Else
            cmbMagazzino.SelectedValue = 1
        End If
    End Sub
    ''' <summary>
    ''' Fills city, postal code and province of the first destination from a municipality picked in
    ''' a list. Which list is used depends on the result of verEsistenzaDB.
    ''' </summary>
    Private Sub btnComuneD1_Click(sender As Object, e As EventArgs) Handles btnComuneD1.Click
        ' Only a result of 0 uses the older list form and the DSFiltraDatiComune overload without
        ' a table name. Any other result goes through Procedura_su_dbComuni.
        If verEsistenzaDB("dbComuni") = 0 Then
            Try
                ' intElementoSel is shared with the list dialog and is zeroed first. A dialog
                ' closed without a choice leaves 0, and the typed city is put back.
                intElementoSel = 0
                Dim _txtCitta As String
                _txtCitta = Trim(txtCittà_D.Text)
                Elenco_ComuniRegistrati.ShowDialog()
                If intElementoSel = Nothing Or intElementoSel = 0 Then
                    txtCittà_D.Text = _txtCitta
                    Exit Sub
                End If
                Dim DS As DataSet = DSFiltraDatiComune("", intElementoSel)
                ' If the query returns several rows, each overwrites the fields, so the last row's
                ' values remain.
                For i = 0 To DS.Tables(0).Rows.Count - 1
                    txtCittà_D.Text = DS.Tables(0).Rows(i).Item("Comune")
                    txtCap_D.Text = DS.Tables(0).Rows(i).Item("CAP")
                    txtProvincia_D.Text = DS.Tables(0).Rows(i).Item("Sigla")
                Next
                Dim StrSiglaNazione As String
                ' The country box is always set to the description stored for ISO code IT.
                StrSiglaNazione = Trim(SQL_DescrizioneInTab_CodiciISOStati("WHERE CodISO = 'IT'"))
                cmbNazione_D.Text = StrSiglaNazione
                Exit Sub
            Catch ex As Exception
                Exit Sub
            End Try
        End If
        Procedura_su_dbComuni()
    End Sub
    ''' <summary>
    ''' Picks a municipality through Elenco_ComuniRegistrati2, then reads its data from the table
    ''' that cl_dbComuni maps to the country typed in the first destination.
    ''' </summary>
    Public Sub Procedura_su_dbComuni()
        Try
            intElementoSel = 0
            Dim _txtCitta As String
            _txtCitta = Trim(txtCittà_D.Text)
            FiltraElencoComuni2(Me, _txtCitta, True)
            If intElementoSel = Nothing Or intElementoSel = 0 Then
                txtCittà_D.Text = _txtCitta
                Exit Sub
            End If
            Dim strNomeTab As String
            ' An empty country falls back to GEO_ITALIA. A country with no mapped table gets an
            ' empty name and only a warning.
            If VerificaLunghezzaNulla.Len2(Trim(cmbNazione_D.Text)) <> 0 Then
                strNomeTab = cl_dbComuni._ClNomeTabella(Trim(cmbNazione_D.Text))
            Else
                strNomeTab = "GEO_ITALIA"
            End If

            If strNomeTab = "" Then
                MessageBoxAutoClose.Show("Non sono presenti comuni per la Nazione indicata!", "attenzione")
                Exit Sub
            End If
            Dim DS As DataSet = cl_dbComuni.DSFiltraDatiComune("", intElementoSel, strNomeTab)
            For i = 0 To DS.Tables(0).Rows.Count - 1
                txtCittà_D.Text = DS.Tables(0).Rows(i).Item("Comune").ToString
                txtCap_D.Text = DS.Tables(0).Rows(i).Item("CAP").ToString
                txtProvincia_D.Text = DS.Tables(0).Rows(i).Item("SiglaProvincia").ToString
                ' The country box gets the description of the town's own Nazione code.
                cmbNazione_D.Text = Trim(SQL_DescrizioneInTab_CodiciISOStati("WHERE CodISO = '" & Apici(DS.Tables(0).Rows(i).Item("Nazione").ToString) & "'"))
            Next
            Exit Sub
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Opens the municipality list modally for the table mapped from the country of the
    ''' destination that asked, preset with the city text when there is one.
    ''' </summary>
    Public Sub FiltraElencoComuni2(frm As System.Windows.Forms.Form, strCOmune As String, _bitSkDestinatario As Boolean)
        Dim strComb As String
        strComb = Trim(If(_bitSkDestinatario, cmbNazione_D.Text, cmbNazione_D2.Text))
        Dim _NomeTab As String
        _NomeTab = cl_dbComuni._ClNomeTabella(strComb)
        Dim FrmComuni As New Elenco_ComuniRegistrati2
        FrmComuni.Owner = frm
        ' True marks the first destination and False the second, as passed by the two
        ' Procedura_su_dbComuni routines.
        FrmComuni._bitSkDestinatario = _bitSkDestinatario
        FrmComuni.Text = My.Application.Info.Title & " - Elenco Comuni Registrati"
        If VerificaLunghezzaNulla.Len2(strCOmune) <> 0 Then
            FrmComuni.strCOmune = strCOmune
        End If

        FrmComuni._NomeTab = _NomeTab
        FrmComuni.ShowDialog()
        ' This runs only after the modal dialog has closed.
        FrmComuni.txtCercaComune.Focus()
        FrmComuni.Dispose()
    End Sub
    ''' <summary>
    ''' Same behaviour as btnComuneD1_Click, for the second destination's fields.
    ''' </summary>
    Private Sub btnComuneD2_Click(sender As Object, e As EventArgs) Handles btnComuneD2.Click
        If verEsistenzaDB("dbComuni") = 0 Then
            Try
                intElementoSel = 0
                Dim _txtCitta As String
                _txtCitta = Trim(txtCittà_D2.Text)
                Elenco_ComuniRegistrati.ShowDialog()
                If intElementoSel = Nothing Or intElementoSel = 0 Then
                    txtCittà_D2.Text = _txtCitta
                    Exit Sub
                End If
                Dim DS As DataSet = DSFiltraDatiComune("", intElementoSel)
                For i = 0 To DS.Tables(0).Rows.Count - 1
                    txtCittà_D2.Text = DS.Tables(0).Rows(i).Item("Comune")
                    txtCap_D2.Text = DS.Tables(0).Rows(i).Item("CAP")
                    txtProvincia_D2.Text = DS.Tables(0).Rows(i).Item("Sigla")
                Next
                Dim StrSiglaNazione As String
                StrSiglaNazione = Trim(SQL_DescrizioneInTab_CodiciISOStati("WHERE CodISO = 'IT'"))
                cmbNazione_D2.Text = StrSiglaNazione
                Exit Sub
            Catch ex As Exception
                Exit Sub
            End Try
        End If
        Procedura_su_dbComuni2()
    End Sub
    ''' <summary>
    ''' Same behaviour as Procedura_su_dbComuni, for the second destination's fields.
    ''' </summary>
    Public Sub Procedura_su_dbComuni2()
        Try
            intElementoSel = 0
            Dim _txtCitta As String
            _txtCitta = Trim(txtCittà_D2.Text)
            FiltraElencoComuni2(Me, _txtCitta, False)
            If intElementoSel = Nothing Or intElementoSel = 0 Then
                txtCittà_D2.Text = _txtCitta
                Exit Sub
            End If
            Dim strNomeTab As String
            If VerificaLunghezzaNulla.Len2(Trim(cmbNazione_D2.Text)) <> 0 Then
                strNomeTab = cl_dbComuni._ClNomeTabella(Trim(cmbNazione_D2.Text))
            Else
                strNomeTab = "GEO_ITALIA"
            End If

            If strNomeTab = "" Then
                MessageBoxAutoClose.Show("Non sono presenti comuni per la Nazione indicata!", "attenzione")
                Exit Sub
            End If
            Dim DS As DataSet = cl_dbComuni.DSFiltraDatiComune("", intElementoSel, strNomeTab)
            For i = 0 To DS.Tables(0).Rows.Count - 1
                txtCittà_D2.Text = DS.Tables(0).Rows(i).Item("Comune").ToString
                txtCap_D2.Text = DS.Tables(0).Rows(i).Item("CAP").ToString
                txtProvincia_D2.Text = DS.Tables(0).Rows(i).Item("SiglaProvincia").ToString
                cmbNazione_D2.Text = Trim(SQL_DescrizioneInTab_CodiciISOStati("WHERE CodISO = '" & Apici(DS.Tables(0).Rows(i).Item("Nazione").ToString) & "'"))
            Next
            Exit Sub
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Loads the document with the given ID into the form and shows the name of the user recorded
    ''' for it.
    ''' </summary>
    Public Sub VIsualizzaDocumento(intIDDocumento As Integer)
        SQLVIsualizzaDocumento(intIDDocumento)
        lblUtente.Text = RecuperaNomeUtenteDoc(intIDDocumento)
    End Sub
End Class
