Imports System.IO

Partial Public Class Form_Impostazioni
    Inherits System.Windows.Forms.Form

#Region "Gestione e Popolamento Form"

    Sub PopolaDefaultCmbPrzBaseIndatagrid()
        Dim column As New DataGridViewComboBoxColumn
        column = dgListiniPrezzi.Columns.Item("PrezzoBase")
        column.Items.Clear() 'pulisce l'elenco
        column.Items.Add("Prezzo Fornitore") '(costante)
        For n As Integer = 1 To 10
            column.Items.Add("Listino " & n)
        Next
    End Sub

    ''' <summary>
    ''' Handles clicks on the enabled checkbox (column 6) and on the "associate VAT rate" checkbox.
    ''' The handler flips the checkbox value itself and then locks or unlocks the row's editable
    ''' cells to match. Both checks run on every click, but a click lands in only one of the two
    ''' columns unless the VAT column index also happens to be 6.
    ''' </summary>
    Private Sub dgListiniPrezzi_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgListiniPrezzi.CellClick

        Dim intRiga As Integer
        Try
            Dim intColonnaSelez As Integer = dgListiniPrezzi.CurrentCell.ColumnIndex
            Dim rowDG As DataGridViewRow = dgListiniPrezzi.CurrentRow

            ' FnumCol is given the grid and the column name. Its result is compared with the
            ' clicked column index below, so the VAT checkbox is found by name rather than by
            ' position, unlike the enabled checkbox at fixed index 6.
            Dim nCol_IVA_assoc As Integer = FnumCol(dgListiniPrezzi, "nCol_associaAliqIva")

            ' Column 6 is the enabled flag, matched by position. If the grid columns are
            ' reordered, this test and the Cells(1) to Cells(5) indexes below must move with them.
            If intColonnaSelez = 6 Then
                intRiga = dgListiniPrezzi.CurrentRow.Index

                ' Unchecked becomes checked. Cells 1 to 5 and the three VAT cells then become
                ' editable, so a price list's fields can be changed only while it is enabled.
                If dgListiniPrezzi.Item(6, intRiga).Value = False Then
                    dgListiniPrezzi.Item(6, intRiga).Value = True
                    rowDG.DefaultCellStyle.ForeColor = Color.Gray

                    dgListiniPrezzi.Rows(intRiga).Cells(1).ReadOnly = False
                    dgListiniPrezzi.Rows(intRiga).Cells(2).ReadOnly = False
                    dgListiniPrezzi.Rows(intRiga).Cells(3).ReadOnly = False
                    dgListiniPrezzi.Rows(intRiga).Cells(4).ReadOnly = False
                    dgListiniPrezzi.Rows(intRiga).Cells(5).ReadOnly = False
                    dgListiniPrezzi.Rows(intRiga).Cells("nCol_associaAliqIva").ReadOnly = False
                    dgListiniPrezzi.Rows(intRiga).Cells("nCol_IDCodIvaAssociata").ReadOnly = False
                    dgListiniPrezzi.Rows(intRiga).Cells("nCol_DescrIvaAssociata").ReadOnly = False


                Else

                    dgListiniPrezzi.Rows(intRiga).Cells(6).Value = True
                    dgListiniPrezzi.Item(6, intRiga).Value = False
                    rowDG.DefaultCellStyle.ForeColor = Color.DarkBlue

                    ' Once the flag is cleared, the same eight cells are locked again. They stay
                    ' locked until the checkbox is ticked back.
                    dgListiniPrezzi.Rows(intRiga).Cells(1).ReadOnly = True
                    dgListiniPrezzi.Rows(intRiga).Cells(2).ReadOnly = True
                    dgListiniPrezzi.Rows(intRiga).Cells(3).ReadOnly = True
                    dgListiniPrezzi.Rows(intRiga).Cells(4).ReadOnly = True
                    dgListiniPrezzi.Rows(intRiga).Cells(5).ReadOnly = True
                    dgListiniPrezzi.Rows(intRiga).Cells("nCol_associaAliqIva").ReadOnly = True
                    dgListiniPrezzi.Rows(intRiga).Cells("nCol_IDCodIvaAssociata").ReadOnly = True
                    dgListiniPrezzi.Rows(intRiga).Cells("nCol_DescrIvaAssociata").ReadOnly = True

                End If

            End If


            ' The VAT association toggle works the same way as the enabled toggle, but it only
            ' touches the two cells that hold the linked VAT rate, leaving markup and discount
            ' alone.
            If intColonnaSelez = nCol_IVA_assoc Then
                intRiga = dgListiniPrezzi.CurrentRow.Index

                If dgListiniPrezzi.Item(nCol_IVA_assoc, intRiga).Value = False Then
                    dgListiniPrezzi.Item(nCol_IVA_assoc, intRiga).Value = True
                    rowDG.DefaultCellStyle.ForeColor = Color.Gray

                    ' Ticking association unlocks the VAT id and description cells. The
                    ' description can then be double-clicked to choose a rate.
                    dgListiniPrezzi.Rows(intRiga).Cells("nCol_IDCodIvaAssociata").ReadOnly = False
                    dgListiniPrezzi.Rows(intRiga).Cells("nCol_DescrIvaAssociata").ReadOnly = False

                Else
                    dgListiniPrezzi.Rows(intRiga).Cells(nCol_IVA_assoc).Value = True
                    dgListiniPrezzi.Item(nCol_IVA_assoc, intRiga).Value = False
                    rowDG.DefaultCellStyle.ForeColor = Color.DarkBlue

                    ' Unticking association locks the two VAT cells and resets them to id 0 and
                    ' the text "Non Associata". This is the same pair MOdificaAliquotaInDg writes
                    ' for id 0, and the text CellFormatting looks for when it greys the cell.
                    dgListiniPrezzi.Rows(intRiga).Cells("nCol_IDCodIvaAssociata").ReadOnly = True
                    dgListiniPrezzi.Rows(intRiga).Cells("nCol_IDCodIvaAssociata").Value = 0
                    dgListiniPrezzi.Rows(intRiga).Cells("nCol_DescrIvaAssociata").Value = "Non Associata"
                    dgListiniPrezzi.Rows(intRiga).Cells("nCol_DescrIvaAssociata").ReadOnly = True

                End If

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Runs for every cell the grid paints, so this body executes many times per repaint. The row
    ''' text colour comes from the "abilitato" cell: DarkBlue when enabled, Gray otherwise.
    ''' </summary>
    Private Sub dgListiniPrezzi_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgListiniPrezzi.CellFormatting

        Dim vIntRow = e.RowIndex

        ' A RowIndex of -1 is raised for header cells and must not be used as a row index.
        If vIntRow >= 0 Then

            Dim row_dgListiniPrezzi As DataGridViewRow = dgListiniPrezzi.Rows(vIntRow)

            Dim css_abilitato As Boolean = dgListiniPrezzi.Item("abilitato", vIntRow).Value

            ' The first price list is forced enabled and its checkbox made read-only on every
            ' paint, so row 0 can never be switched off from this grid.
            If vIntRow = 0 Then

                dgListiniPrezzi.Rows(vIntRow).Cells(6).ReadOnly = True
                dgListiniPrezzi.Rows(vIntRow).Cells(6).Value = True
            End If

            If css_abilitato = True Then

                row_dgListiniPrezzi.DefaultCellStyle.ForeColor = Color.DarkBlue

            Else
                row_dgListiniPrezzi.DefaultCellStyle.ForeColor = Color.Gray
            End If

        End If

        ' ******CODICE PER CAMBIARE COLORE AD UNA RIGA IN BASE AD UN CONTENUTO
        For X As Integer = 0 To dgListiniPrezzi.Rows.Count - 1
            ' The loop walks every row, not just e.RowIndex, and also runs for header cells. An
            ' unlinked VAT description gets a Gainsboro background so rows without an associated
            ' rate stand out.
            If dgListiniPrezzi.Rows(X).Cells("nCol_DescrIvaAssociata").Value = "Non Associata" Then
                dgListiniPrezzi.Rows(X).Cells("nCol_DescrIvaAssociata").Style.BackColor = Color.Gainsboro
            Else
                dgListiniPrezzi.Rows(X).Cells("nCol_DescrIvaAssociata").Style.BackColor = Color.White
            End If

            ' An unticked association checkbox gets the same Gainsboro shading, so both cells of
            ' an unlinked row read as inactive.
            If dgListiniPrezzi.Rows(X).Cells("nCol_associaAliqIva").Value = False Then
                dgListiniPrezzi.Rows(X).Cells("nCol_associaAliqIva").Style.BackColor = Color.Gainsboro
            Else
                dgListiniPrezzi.Rows(X).Cells("nCol_associaAliqIva").Style.BackColor = Color.White
            End If

        Next

    End Sub

    ''' <summary>
    ''' Normalises a value once editing ends: the column 4 value is mirrored into column 5, markup
    ''' is stored with two decimals and discount with one.
    ''' </summary>
    Private Sub dgListiniPrezzi_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgListiniPrezzi.CellEndEdit
        Dim varCell As DataGridViewCell = dgListiniPrezzi.CurrentCell
        Dim varColIndex As Integer = varCell.ColumnIndex
        Dim varRowIndex As Integer = varCell.RowIndex

        Dim lCol_Ricarico_Index As Integer = FnumCol(dgListiniPrezzi, "col_ricarico")
        Dim lCol_Sconto_Index As Integer = FnumCol(dgListiniPrezzi, "col_sconto")

        Dim intNewValCheck As Integer
        Dim decVal As Decimal

        ' A numeric entry in column 4 is converted to Integer before it is copied into column 5.
        ' Non-numeric text leaves column 5 unchanged.
        If varColIndex = 4 Then
            '*****AGGIORNA SEMPRE  col  5  con col 4(abilitato)
            If IsNumeric(varCell.Value) = True Then
                intNewValCheck = varCell.Value
                dgListiniPrezzi.Item(5, varRowIndex).Value = intNewValCheck
            End If

        ElseIf varColIndex = lCol_Ricarico_Index Then
            ' A length of 0, as reported by VerificaLunghezzaNulla.Len2 for the cell text, is
            ' treated as a markup of 0. An emptied cell therefore ends up as a formatted zero
            ' instead of blank.
            Dim lngLength As Long = VerificaLunghezzaNulla.Len2(CStr(varCell.Value))

            If lngLength = 0 Then
                decVal = 0
            Else
                ' A dot is turned into a comma, matching the comma separator the key filter
                ' enforces. A lone "," counts as 0. For example, "12.5" becomes "12,5", is read
                ' back into decVal and is written as FormatNumber(12.5, 2), which shows "12,50"
                ' where comma is the decimal separator.
                varCell.Value = CStr(varCell.Value.ToString.Replace(".", ","))
                If varCell.Value = "," Then
                    decVal = 0
                Else
                    decVal = dgListiniPrezzi.Item(lCol_Ricarico_Index, varRowIndex).Value
                End If
            End If

            dgListiniPrezzi.Item(lCol_Ricarico_Index, varRowIndex).Value = FormatNumber(decVal, 2)

        ElseIf varColIndex = lCol_Sconto_Index Then

            ' Discount follows the markup rules but is held as a Single and formatted with one
            ' decimal. For example, "7.25" becomes "7,25" and then "7,3" under that separator.
            Dim lngLength As Long = VerificaLunghezzaNulla.Len2(CStr(varCell.Value))

            Dim singVal As Single
            If lngLength = 0 Then
                singVal = 0
            Else
                varCell.Value = CStr(varCell.Value.ToString.Replace(".", ","))
                If varCell.Value = "," Then
                    singVal = 0
                Else
                    singVal = dgListiniPrezzi.Item(lCol_Sconto_Index, varRowIndex).Value
                End If
            End If

            dgListiniPrezzi.Item(lCol_Sconto_Index, varRowIndex).Value = FormatNumber(singVal, 1)

        End If
    End Sub

    ''' <summary>
    ''' The grid reuses one TextBox editing control across text cells. Removing the KeyPress handler
    ''' first stops handlers from piling up as the user moves between cells. It is then re-attached
    ''' only for the markup and discount columns, so other columns accept any key.
    ''' </summary>
    Private Sub dgListiniPrezzi_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgListiniPrezzi.EditingControlShowing

        Dim i As Integer = dgListiniPrezzi.CurrentCell.ColumnIndex

        Dim lCol_Ricarico_Index As Integer = FnumCol(dgListiniPrezzi, "col_ricarico")
        Dim lCol_Sconto_Index As Integer = FnumCol(dgListiniPrezzi, "col_sconto")

        Dim TBEdit As System.Windows.Forms.TextBox = TryCast(e.Control, System.Windows.Forms.TextBox)
        If TBEdit IsNot Nothing Then
            RemoveHandler TBEdit.KeyPress, AddressOf TextBox_KeyPress
        End If

        If i = lCol_Ricarico_Index Or i = lCol_Sconto_Index Then

            Dim TB As System.Windows.Forms.TextBox = e.Control
            AddHandler TB.KeyPress, AddressOf TextBox_KeyPress

        End If

    End Sub

    ''' <summary>
    ''' Filters keys typed into the markup and discount cells. Digits, backspace (8), 24, comma (44)
    ''' and dot (46) pass. Any other key is replaced by Chr(0), which the TextBox does not insert.
    ''' The AddHandler at entry and the RemoveHandler at exit cancel out, leaving the subscription
    ''' made in EditingControlShowing in place.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim TB As System.Windows.Forms.TextBox
        TB = sender
        AddHandler TB.KeyPress, AddressOf TextBox_KeyPress

        Dim KeyAscii As Short = Asc(e.KeyChar)

        If KeyAscii < 48 And KeyAscii <> 24 And KeyAscii <> 8 And KeyAscii <> 44 And KeyAscii <> 46 Then
            KeyAscii = 0
        ElseIf KeyAscii > 57 Then
            KeyAscii = 0
        End If

        ' A typed dot is turned into a comma, so both keys produce the same decimal separator.
        If e.KeyChar = "." Then
            KeyAscii = 44
        End If

        ' Only one comma is allowed. With "3,5" already in the box, pressing "." becomes 44, finds
        ' the existing comma and is dropped.
        If KeyAscii = 44 And TB.Text.IndexOf(",") >= 0 Then
            KeyAscii = 0
        End If

        e.KeyChar = Chr(KeyAscii)

        RemoveHandler TB.KeyPress, AddressOf TextBox_KeyPress

    End Sub

    ''' <summary>
    ''' Public so the VAT-rate dialog, which receives this form and the row number through
    ''' Inizializza, can write its choice back into that row. An id of 0 always stores "Non
    ''' Associata" and ignores DescrAliqIva.
    ''' </summary>
    Public Sub MOdificaAliquotaInDg(ByVal int_IDCodIva As Integer, ByVal DescrAliqIva As String, ByVal numRiga As Integer)
        If int_IDCodIva = 0 Then
            dgListiniPrezzi.Item("nCol_DescrIvaAssociata", numRiga).Value = "Non Associata"
            dgListiniPrezzi.Item("nCol_IDCodIvaAssociata", numRiga).Value = 0
        Else
            dgListiniPrezzi.Item("nCol_DescrIvaAssociata", numRiga).Value = DescrAliqIva
            dgListiniPrezzi.Item("nCol_IDCodIvaAssociata", numRiga).Value = int_IDCodIva
        End If
    End Sub

    ''' <summary>
    ''' A double-click on the VAT description opens the rate dialog modally, pre-set with the row's
    ''' current VAT id. The dialog opens only when that row's association checkbox is ticked, so
    ''' unlinked rows cannot be given a rate this way.
    ''' </summary>
    Private Sub dgListiniPrezzi_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgListiniPrezzi.CellDoubleClick

        Dim intRiga As Integer
        Try
            Dim intColonnaSelez As Integer = dgListiniPrezzi.CurrentCell.ColumnIndex
            Dim rowDG As DataGridViewRow = dgListiniPrezzi.Rows(intRiga)

            ' FnumCol returns the description column's position, which is compared with the
            ' clicked column to make sure the double-click was on that cell.
            Dim nCol_DescrIva As String = FnumCol(dgListiniPrezzi, "nCol_DescrIvaAssociata")

            If intColonnaSelez = nCol_DescrIva Then
                intRiga = dgListiniPrezzi.CurrentRow.Index

                If dgListiniPrezzi.Rows(intRiga).Cells("nCol_DescrIvaAssociata").Selected Then
                    Dim intIDCodIva As Integer = dgListiniPrezzi.Item("nCol_IDCodIvaAssociata", intRiga).Value

                    If dgListiniPrezzi.Item("nCol_associaAliqIva", intRiga).Value = True Then
                        Dim fAliquote As New frmModAliquote
                        fAliquote.Owner = Me

                        fAliquote.Inizializza(Me, intIDCodIva, intRiga)
                        fAliquote.ShowDialog()
                    End If
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Loads only enabled price lists into the default list combo. The Boolean is concatenated into
    ''' the filter, so it appears as its string form, "True". The combo shows Descrizione and
    ''' returns IDListino as its value.
    ''' </summary>
    Sub PopolaListPredefFatt()
        Dim bln_stato As Boolean = True

        Dim DsTipoPagamento As DataSet = SQL_DSTabListiniDescrizione(" AND abilitato = '" & bln_stato & "'")
        cmbListinoPredef.DataSource = DsTipoPagamento.Tables("TabListiniDescrizione")
        cmbListinoPredef.DisplayMember = "Descrizione"
        cmbListinoPredef.ValueMember = "IDListino"
    End Sub

    ''' <summary>
    ''' Blanks the default payment combo's text.
    ''' </summary>
    Private Sub lblCancPagPredefVB_Click(sender As Object, e As EventArgs)
        cmbPagPredefVB.Text = Nothing
    End Sub

    ''' <summary>
    ''' Points the attachments path at an "Allegati" folder under the application directory and the
    ''' archive folder named in Mod_CreaFileConfig.strCartellaArchivio. The folder is created first,
    ''' including any missing parent folders, so the path shown in the text box always exists on
    ''' disk.
    ''' </summary>
    Private Sub lnk_PAthAllegatiPredef_Click(sender As Object, e As EventArgs)

        Dim strDirPadre As String = My.Application.Info.DirectoryPath
        Dim strPathAllegati As String


        If Not System.IO.Directory.Exists(My.Application.Info.DirectoryPath & "\" & Mod_CreaFileConfig.strCartellaArchivio & "\Allegati") Then
            System.IO.Directory.CreateDirectory(My.Application.Info.DirectoryPath & "\" & Mod_CreaFileConfig.strCartellaArchivio & "\Allegati")
        End If


        strPathAllegati = strDirPadre & "\" & Mod_CreaFileConfig.strCartellaArchivio & "\Allegati"

        txtPathAllegatiDoc.Text = strPathAllegati

    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' The four lot and serial-number options are enabled only while the lots/serials checkbox is
    ''' ticked, and disabled together when it is cleared.
    ''' </summary>
    Private Sub chkAbiitaLottiSeriali_Click(sender As Object, e As EventArgs)
        If chkAbiitaLottiSeriali.Checked = False Then
            opzDataProduzLotto.Enabled = False
            opzInsLottoConScadImmediata.Enabled = False
            opzCaricoRapArtConSeriale.Enabled = False
            lnkImpostaBarcodeSeriale.Enabled = False
        Else
            opzDataProduzLotto.Enabled = True
            opzInsLottoConScadImmediata.Enabled = True
            opzCaricoRapArtConSeriale.Enabled = True
            lnkImpostaBarcodeSeriale.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Adds three sample rows so the colour choices below can be previewed. The Item indexes 0 to 2
    ''' assume dgTestDoc starts empty. On a grid that already has rows, these lines would overwrite
    ''' the first three instead of the new ones.
    ''' </summary>
    Sub PopolaDGTest()
        dgTestDoc.Rows.Add()
        dgTestDoc.Item("colonna1", 0).Value = "AA0001"
        dgTestDoc.Item("colonna2", 0).Value = "Articolo 1"
        dgTestDoc.Item("colonna3", 0).Value = "10,00"

        dgTestDoc.Rows.Add()
        dgTestDoc.Item("colonna1", 1).Value = "BB0002"
        dgTestDoc.Item("colonna2", 1).Value = "Articolo 2"
        dgTestDoc.Item("colonna3", 1).Value = "20,00"


        dgTestDoc.Rows.Add()
        dgTestDoc.Item("colonna1", 2).Value = "CC0003"
        dgTestDoc.Item("colonna2", 2).Value = "Articolo 3"
        dgTestDoc.Item("colonna3", 2).Value = "30,00"
    End Sub


#End Region


    ''' <summary>
    ''' Applies the chosen colour to the grid background. Cancelling the dialog leaves the current
    ''' colour unchanged.
    ''' </summary>
    Private Sub lnkColoreSfondoDoc_Click(sender As Object, e As EventArgs) Handles lnkColoreSfondoDoc.Click

        If ColorDialog1.ShowDialog() <> DialogResult.Cancel Then
            dgTestDoc.BackgroundColor = ColorDialog1.Color
        End If

    End Sub


    ''' <summary>
    ''' Sets the default back colour of the preview grid's rows. Cancelling the dialog leaves it
    ''' unchanged.
    ''' </summary>
    Private Sub lnkColoreSfondoRighe_Click(sender As Object, e As EventArgs) Handles lnkColoreSfondoRighe.Click

        If ColorDialog1.ShowDialog() <> DialogResult.Cancel Then
            dgTestDoc.RowsDefaultCellStyle.BackColor = ColorDialog1.Color
        End If
    End Sub

    ''' <summary>
    ''' Restores both preview colours to WhiteSmoke, undoing either of the two colour picks above.
    ''' </summary>
    Private Sub lnk_ColPredefDgDoc_Click(sender As Object, e As EventArgs) Handles lnk_ColPredefDgDoc.Click
        dgTestDoc.BackgroundColor = Color.FromName("WhiteSmoke")
        dgTestDoc.RowsDefaultCellStyle.BackColor = Color.FromName("WhiteSmoke")

    End Sub

    ''' <summary>
    ''' intElementoSel is reset to 0 before the modal bank list opens. The 0 passed to FiltraBanche
    ''' matches the IDAnagrafica = '0' that DatiBancaPredefinita queries afterwards. Once the dialog
    ''' closes, the default bank is re-read so any change made there shows up in the text boxes.
    ''' </summary>
    Private Sub btnBanca_Click(sender As Object, e As EventArgs) Handles btnBanca.Click
        intElementoSel = 0

        Dim fBanca As New DlgBanche
        fBanca.Owner = Me

        fBanca.Text = My.Application.Info.Title & " - Elenco Banche "
        fBanca.FiltraBanche(Me, 0)
        fBanca.panAggInDoc.Visible = False

        fBanca.ShowDialog()

        DatiBancaPredefinita()
    End Sub

    ''' <summary>
    ''' Two scalar queries with the same filter fetch the default bank's name and IBAN. The Boolean
    ''' is concatenated as "True", and both results are trimmed before they fill the text boxes.
    ''' </summary>
    Sub DatiBancaPredefinita()
        Dim strNomeBanca As String
        Dim strIBANBanc As String

        Dim bln_Predefinito As Boolean = True

        strNomeBanca = VariabiliGlobali.cl.sqlScalar_str("SELECT NomeBanca FROM TabBanche WHERE IDAnagrafica = '0' AND Predefinito = '" & bln_Predefinito & "'")

        strIBANBanc = VariabiliGlobali.cl.sqlScalar_str("SELECT IBAN FROM TabBanche WHERE IDAnagrafica = '0' AND Predefinito = '" & bln_Predefinito & "'")

        txtBanca.Text = Trim(strNomeBanca)
        txtCodIBAN.Text = Trim(strIBANBanc)

    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        ManualeWeb(Me, "Impostazioni")
    End Sub

    ''' <summary>
    ''' Lets the user pick a logo image, with jpg as the first filter. Setting ImageLocation makes
    ''' the PictureBox load the file from that path. The full path and the bare file name go into
    ''' separate text boxes.
    ''' </summary>
    Private Sub btnApriFile_Click(sender As Object, e As EventArgs) Handles btnApriFile.Click

        Dim PathFile As String
        Dim NomeFile As String
        'apre form per la ricerca
        With OpenFileDialog1
            .FileName = ""
            .Filter = "jpg files (*.jpg)|*.jpg|bmp files (*.bmp)|*.bmp|gif files (*.gif)|*.gif| All files (*.*)|*.*"
            .FilterIndex = 1
            .Title = "Seleziona File"
        End With

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                PathFile = OpenFileDialog1.FileName
                NomeFile = OpenFileDialog1.SafeFileName
                If PathFile = Nothing Then
                    Exit Sub
                End If
                If PathFile <> Nothing Then
                    imgLogo.ImageLocation = PathFile
                    txtPathFIleLogo.Text = PathFile
                    txtNomeFileLogo.Text = NomeFile
                Else
                    imgLogo.ImageLocation = Nothing
                End If

                If opzCopiaLogoLocale.Checked = True Then
                    Dim cpia_File As Boolean = opzCopiaLogoLocale.Checked
                End If
            Catch ex As Exception
                Throw ex
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Clears the logo path, file name and preview together, so the three always agree.
    ''' </summary>
    Private Sub btnDelImage_Click(sender As Object, e As EventArgs) Handles btnDelImage.Click
        txtPathFIleLogo.Text = Nothing
        txtNomeFileLogo.Text = Nothing
        imgLogo.ImageLocation = Nothing
    End Sub

    ''' <summary>
    ''' When ticked, the logo is looked for under the archive's AllegatiImmagini folder using
    ''' _nomeFileLogo. If that file is missing, a prompt replaces the path and the preview is
    ''' cleared. When unticked, the path stored in PathFileLogo for the current company is shown
    ''' instead. If DSAziendaCorrente returns several rows, the last one wins.
    ''' </summary>
    Private Sub opzCopiaLogoLocale_Click(sender As Object, e As EventArgs) Handles opzCopiaLogoLocale.Click

        Dim sApp As String
        Dim sTmp As String


        If opzCopiaLogoLocale.Checked = True Then
            txtPathFIleLogo.Text = Nothing
            imgLogo.ImageLocation = Nothing

            sTmp = Trim(_nomeFileLogo)
            txtPathFIleLogo.Text = sTmp
            sApp = My.Application.Info.DirectoryPath & "\" & Mod_CreaFileConfig.strCartellaArchivio & "\AllegatiImmagini\" & sTmp

            If Not File.Exists(sApp) Then
                txtPathFIleLogo.Text = "Scegliere il logo... "
                imgLogo.ImageLocation = Nothing
                Exit Sub
            End If

            txtPathFIleLogo.Text = sTmp
            imgLogo.ImageLocation = sApp
            Exit Sub

        End If

        Dim rst As DataSet = DSAziendaCorrente()

        For Y As Integer = 0 To rst.Tables(0).Rows.Count - 1
            If rst.Tables(0).Rows(Y)("PathFileLogo") Is DBNull.Value Then
                txtPathFIleLogo.Text = Nothing
                imgLogo.ImageLocation = Nothing

            Else
                txtPathFIleLogo.ForeColor = DefaultForeColor
                txtPathFIleLogo.Text = rst.Tables(0).Rows(Y)("PathFileLogo")
                imgLogo.ImageLocation = rst.Tables(0).Rows(Y)("PathFileLogo")
            End If

        Next

    End Sub


    ' << FoCuS dei campi per il cambio colore >>
    Private Sub txtRagSociale_GotFocus(sender As Object, e As EventArgs) Handles txtRagSociale.GotFocus
        ' Each field below is highlighted with YellowColor while it has focus and restored with
        ' WhiteColor when it loses focus. Every field follows the same GotFocus/LostFocus pairing.
        Call YellowColor(txtRagSociale)
    End Sub
    Private Sub txtRagSociale_LostFocus(sender As Object, e As EventArgs) Handles txtRagSociale.LostFocus
        Call WhiteColor(txtRagSociale)
    End Sub

    Private Sub txtPIVA_GotFocus(sender As Object, e As EventArgs) Handles txtPIVA.GotFocus
        Call YellowColor(txtPIVA)
    End Sub
    Private Sub txtPIVA_LostFocus(sender As Object, e As EventArgs) Handles txtPIVA.LostFocus
        Call WhiteColor(txtPIVA)
    End Sub

    Private Sub txtIndirizzo_GotFocus(sender As Object, e As EventArgs) Handles txtIndirizzo.GotFocus
        Call YellowColor(txtIndirizzo)
    End Sub
    Private Sub txtIndirizzo_LostFocus(sender As Object, e As EventArgs) Handles txtIndirizzo.LostFocus
        Call WhiteColor(txtIndirizzo)
    End Sub

    Private Sub txtCittà_GotFocus(sender As Object, e As EventArgs) Handles txtCittà.GotFocus
        Call YellowColor(txtCittà)
    End Sub
    Private Sub txtCittà_LostFocus(sender As Object, e As EventArgs) Handles txtCittà.LostFocus
        Call WhiteColor(txtCittà)
    End Sub

    Private Sub txtCAP_GotFocus(sender As Object, e As EventArgs) Handles txtCAP.GotFocus
        Call YellowColor(txtCAP)
    End Sub
    Private Sub txtCAP_LostFocus(sender As Object, e As EventArgs) Handles txtCAP.LostFocus
        Call WhiteColor(txtCAP)
    End Sub

    Private Sub txtNazione_GotFocus(sender As Object, e As EventArgs) Handles txtNazione.GotFocus
        Call YellowColor(txtNazione)
    End Sub
    Private Sub txtNazione_LostFocus(sender As Object, e As EventArgs) Handles txtNazione.LostFocus
        Call WhiteColor(txtNazione)
    End Sub

    Private Sub txtCodNazione_GotFocus(sender As Object, e As EventArgs) Handles txtCodNazione.GotFocus
        Call YellowColor(txtCodNazione)
    End Sub
    ''' <summary>
    ''' Opens the country picker through AperturaForm.visStati after resetting the shared selection
    ''' to 0. A nonzero intElementoSel is then used as IDStato to fill the country description and
    ''' its ISO code.
    ''' </summary>
    Private Sub btnNazioneD2_Click(sender As Object, e As EventArgs) Handles btnNazioneD2.Click

        Dim sNomeNazioni2 As String

        Try

            intElementoSel = 0
            sNomeNazioni2 = Trim(txtNazione.Text)

            AperturaForm.visStati()
            ' For an Integer, Nothing is 0, so both tests mean "no country chosen". In that case
            ' the text the field held before the picker opened is put back.
            If intElementoSel = 0 Or intElementoSel = Nothing Then
                txtNazione.Text = sNomeNazioni2
            Else

                txtNazione.Text = Trim(cl.sqlScalar_str("SELECT Descrizione FROM Tab_CodiciISOStati WHERE IDStato = '" & intElementoSel & "'"))
                txtCodNazione.Text = Trim(cl.sqlScalar_str("SELECT CodISO FROM Tab_CodiciISOStati WHERE IDStato = '" & intElementoSel & "'"))

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtCodNazione_LostFocus(sender As Object, e As EventArgs) Handles txtCodNazione.LostFocus
        Call WhiteColor(txtCodNazione)
    End Sub

    Private Sub txtPr_GotFocus(sender As Object, e As EventArgs) Handles txtPr.GotFocus
        Call YellowColor(txtPr)
    End Sub
    Private Sub txtPr_LostFocus(sender As Object, e As EventArgs) Handles txtPr.LostFocus
        Call WhiteColor(txtPr)
    End Sub

    Private Sub txtTelefono1_GotFocus(sender As Object, e As EventArgs) Handles txtTelefono1.GotFocus
        Call YellowColor(txtTelefono1)
    End Sub
    Private Sub txtTelefono1_LostFocus(sender As Object, e As EventArgs) Handles txtTelefono1.LostFocus
        Call WhiteColor(txtTelefono1)
    End Sub

    Private Sub txtFax_GotFocus(sender As Object, e As EventArgs) Handles txtFax.GotFocus
        Call YellowColor(txtFax)
    End Sub
    Private Sub txtFax_LostFocus(sender As Object, e As EventArgs) Handles txtFax.LostFocus
        Call WhiteColor(txtFax)
    End Sub

    Private Sub txtEmail_GotFocus(sender As Object, e As EventArgs) Handles txtEmail.GotFocus
        Call YellowColor(txtEmail)
    End Sub
    Private Sub txtEmail_LostFocus(sender As Object, e As EventArgs) Handles txtEmail.LostFocus
        Call WhiteColor(txtEmail)
    End Sub

    Private Sub txtSitoWeb_GotFocus(sender As Object, e As EventArgs) Handles txtSitoWeb.GotFocus
        Call YellowColor(txtSitoWeb)
    End Sub
    Private Sub txtSitoWeb_LostFocus(sender As Object, e As EventArgs) Handles txtSitoWeb.LostFocus
        Call WhiteColor(txtSitoWeb)
    End Sub

    Private Sub txtIndirizzo_Sede1_GotFocus(sender As Object, e As EventArgs) Handles txtIndirizzo_Sede1.GotFocus
        Call YellowColor(txtIndirizzo_Sede1)
    End Sub
    Private Sub txtIndirizzo_Sede1_LostFocus(sender As Object, e As EventArgs) Handles txtIndirizzo_Sede1.LostFocus
        Call WhiteColor(txtIndirizzo_Sede1)
    End Sub

    Private Sub txtCittà_Sede1_GotFocus(sender As Object, e As EventArgs) Handles txtCittà_Sede1.GotFocus
        Call YellowColor(txtCittà_Sede1)
    End Sub
    Private Sub txtCittà_Sede1_LostFocus(sender As Object, e As EventArgs) Handles txtCittà_Sede1.LostFocus
        Call WhiteColor(txtCittà_Sede1)
    End Sub

    Private Sub txtProvincia_Sede1_GotFocus(sender As Object, e As EventArgs) Handles txtProvincia_Sede1.GotFocus
        Call YellowColor(txtProvincia_Sede1)
    End Sub
    Private Sub txtProvincia_Sede1_LostFocus(sender As Object, e As EventArgs) Handles txtProvincia_Sede1.LostFocus
        Call WhiteColor(txtProvincia_Sede1)
    End Sub

    Private Sub txtCAP_Sede1_GotFocus(sender As Object, e As EventArgs) Handles txtCAP_Sede1.GotFocus
        Call YellowColor(txtCAP_Sede1)
    End Sub
    Private Sub txtCAP_Sede1_LostFocus(sender As Object, e As EventArgs) Handles txtCAP_Sede1.LostFocus
        Call WhiteColor(txtCAP_Sede1)
    End Sub

    Private Sub TxtTelefono2_GotFocus(sender As Object, e As EventArgs)
        Call YellowColor(TxtTelefono2)
    End Sub
    Private Sub TxtTelefono2_LostFocus(sender As Object, e As EventArgs)
        Call WhiteColor(TxtTelefono2)
    End Sub

    ''' <summary>
    ''' Despite its name, this pair is bound to txtTelefono_Sede1 and follows the same highlight
    ''' pattern.
    ''' </summary>
    Private Sub txtTel1SedeOp_GotFocus(sender As Object, e As EventArgs) Handles txtTelefono_Sede1.GotFocus
        Call YellowColor(txtTelefono_Sede1)
    End Sub
    Private Sub txtTel1SedeOp_LostFocus(sender As Object, e As EventArgs) Handles txtTelefono_Sede1.LostFocus
        Call WhiteColor(txtTelefono_Sede1)
    End Sub

    Private Sub txtFax_Sede1_GotFocus(sender As Object, e As EventArgs) Handles txtFax_Sede1.GotFocus
        Call YellowColor(txtFax_Sede1)
    End Sub
    Private Sub txtFax_Sede1_LostFocus(sender As Object, e As EventArgs) Handles txtFax_Sede1.LostFocus
        Call WhiteColor(txtFax_Sede1)
    End Sub

    Private Sub txtCF_GotFocus(sender As Object, e As EventArgs) Handles txtCF.GotFocus
        Call YellowColor(txtCF)
    End Sub
    Private Sub txtCF_LostFocus(sender As Object, e As EventArgs) Handles txtCF.LostFocus
        Call WhiteColor(txtCF)
    End Sub

    Private Sub txtNumCCIAA_GotFocus(sender As Object, e As EventArgs) Handles txtNumCCIAA.GotFocus
        Call YellowColor(txtNumCCIAA)
    End Sub
    Private Sub txtNumCCIAA_LostFocus(sender As Object, e As EventArgs) Handles txtNumCCIAA.LostFocus
        Call WhiteColor(txtNumCCIAA)
    End Sub

    Private Sub txtAttività_GotFocus(sender As Object, e As EventArgs) Handles txtAttività.GotFocus
        Call YellowColor(txtAttività)
    End Sub
    Private Sub txtAttività_LostFocus(sender As Object, e As EventArgs) Handles txtAttività.LostFocus
        Call WhiteColor(txtAttività)
    End Sub

    Private Sub txtAmministratore_GotFocus(sender As Object, e As EventArgs) Handles txtAmministratore.GotFocus
        Call YellowColor(txtAmministratore)
    End Sub
    Private Sub txtAmministratore_LostFocus(sender As Object, e As EventArgs) Handles txtAmministratore.LostFocus
        Call WhiteColor(txtAmministratore)
    End Sub

    Private Sub txtIndirizzo_Sede2_GotFocus(sender As Object, e As EventArgs) Handles txtIndirizzo_Sede2.GotFocus
        Call YellowColor(txtIndirizzo_Sede2)
    End Sub
    Private Sub txtIndirizzo_Sede2_LostFocus(sender As Object, e As EventArgs) Handles txtIndirizzo_Sede2.LostFocus
        Call WhiteColor(txtIndirizzo_Sede2)
    End Sub

    Private Sub txtCittà_Sede2_GotFocus(sender As Object, e As EventArgs) Handles txtCittà_Sede2.GotFocus
        Call YellowColor(txtCittà_Sede2)
    End Sub
    Private Sub txtCittà_Sede2_LostFocus(sender As Object, e As EventArgs) Handles txtCittà_Sede2.LostFocus
        Call WhiteColor(txtCittà_Sede2)
    End Sub

    Private Sub txtProvincia_Sede2_GotFocus(sender As Object, e As EventArgs) Handles txtProvincia_Sede2.GotFocus
        Call YellowColor(txtProvincia_Sede2)
    End Sub
    Private Sub txtProvincia_Sede2_LostFocus(sender As Object, e As EventArgs) Handles txtProvincia_Sede2.LostFocus
        Call WhiteColor(txtProvincia_Sede2)
    End Sub

    Private Sub txtCap_Sede2_GotFocus(sender As Object, e As EventArgs) Handles txtCap_Sede2.GotFocus
        Call YellowColor(txtCap_Sede2)
    End Sub
    Private Sub txtCap_Sede2_LostFocus(sender As Object, e As EventArgs) Handles txtCap_Sede2.LostFocus
        Call WhiteColor(txtCap_Sede2)
    End Sub


End Class
