Imports System.Text
Imports System.Resources

Imports System.Data.Common
Imports System.Data.SqlClient


''' <summary>
''' Lists the current company's non-assembled articles, leaving out the article being built, and
''' sends the chosen one with its quantity to the owning Form_Articoli. Inizializza must run before
''' the list is used, and the form must be shown with a Form_Articoli as Owner. Every filter control
''' reruns FiltraRecord, so the grid always reflects the current filter values.
''' </summary>
Public Class selElemArtProd
    ''' <summary>
    ''' Grid row index of the current row, set by Aggiungi before it reads the hidden ID cell.
    ''' </summary>
    Dim numriga As Integer
    Dim NumArticoli As Integer
    Dim intIDMagazzino As Integer
    ''' <summary>
    ''' ID of an article taken from the grid by the row-enter and delete handlers; AzzeraVariabili
    ''' resets it to zero only under certain conditions.
    ''' </summary>
    Dim intIDArticolo As Integer
    Dim ProdAssemblato As Boolean
    Dim ProdottoVendutoSfuso As Boolean
    Dim CodArtEsistente As Boolean
    Dim BarcodeEsistente As Boolean

    Dim caricaInMag As Boolean
    ''' <summary>
    ''' Holds the Name of the form passed to Inizializza.
    ''' </summary>
    Dim frmNomeFormAttivo As String
    Dim QtàArticolo As Single
    ''' <summary>
    ''' ID of the assembled article the components are being added to. FiltraRecord excludes this
    ''' ID, so an article cannot be offered as its own component.
    ''' </summary>
    Dim intIDArtContenitore As Integer

    ''' <summary>
    ''' Replaces the designer icon with the program-wide icon when the window loads.
    ''' </summary>
    Private Sub SelArticoliSmall_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
    End Sub
    '#########################################################################################################
    'Inizializza il Form
    '#########################################################################################################
    Public Sub Inizializza(frm As Form, intidart As Integer)
        ' Stored before the combo boxes are filled. Binding their DataSource can raise
        ' SelectedIndexChanged or TextChanged, which run FiltraRecord, and that query already
        ' needs this ID to exclude the container article.
        intIDArtContenitore = intidart
        PopolaComboBox()
        frmNomeFormAttivo = frm.Name
        ' Clearing each filter raises TextChanged only if the control had text. Each such event
        ' runs FiltraRecord.
        txtDescrizione.Text = Nothing
        txtCodArticolo.Text = Nothing
        txtCercaXBarcode.Text = Nothing
        cmbCategoria.Text = Nothing
        cmbFornitore.Text = Nothing
        ' Explicit call so the grid is loaded even when none of the cleared controls raised a
        ' change event, for example on a first open with every field already empty.
        FiltraRecord()

        'Associa il numero di decimali ai campi di quantità, prezzo e costo medio 
        FormattaDGArticoli()
    End Sub
    Sub FormattaDGArticoli()

        ' Columns are addressed by position in the designer's AddRange order: 10 is CostoMedio_,
        ' 11 is QtàMinima_, 12 is QtàDisponibile_. Reordering the designer columns changes which
        ' ones get this format. If SQL_intNumDecPrz returns 3, the format is "N3" and 12.5 shows
        ' with three decimals. This replaces the designer's "N2" on the two quantity columns.
        dgArticolo.Columns(10).DefaultCellStyle.Format = "N" & Convert.ToString(SQL_intNumDecPrz())
        dgArticolo.Columns(11).DefaultCellStyle.Format = "N" & Convert.ToString(SQL_intNumDecPrz())
        dgArticolo.Columns(12).DefaultCellStyle.Format = "N" & Convert.ToString(SQL_intNumDecPrz())

    End Sub

    Public Sub FocusSuDescrizione()
        txtDescrizione.Focus()
    End Sub
    '#########################################################################################################

    Private Sub SelArticoliSmall_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

    End Sub
    '################################################################################
    'Interroga Tab Fornitori e popola ComboBox
    '################################################################################
    Sub PopolaComboBox()
        ' Fills suppliers first, then categories, then shows the article count. The count is
        ' computed here once and is not updated when FiltraRecord narrows the list.
        Call PopolaFornitore()
        Call PopolaCategorie()
        Call ConteggioArticoli()
    End Sub
    '################################################################################
    Public Sub PopolaCategorie()

        ' The returned DataSet must contain a table named "CATEGORIE". The ValueMember IDcategorie
        ' is what FiltraRecord reads through SelectedValue.
        Dim dsCATEG As DataSet = SQL_DSTabCATEGORIE(Nothing)

        cmbCategoria.DataSource = dsCATEG.Tables("CATEGORIE")
        cmbCategoria.DisplayMember = "categoria"
        cmbCategoria.ValueMember = "IDcategorie"
    End Sub
    '################################################################################
    Public Sub PopolaFornitore()
        ' Concatenated into the SQL text, True becomes 'True', which SQL Server converts to bit 1.
        ' The query therefore lists suppliers that are not disabled, ordered by name.
        Dim bit As Boolean = True
        Dim dsFornit As DataSet
        dsFornit = cl._DataSet("Select DescrizioneNominativo, IDAnagrafica from ANAGRAFICA where bitFornitore = '" & bit & "' AND bitDisabilita = 'false' Order by DescrizioneNominativo", "ANAGRAFICA")
        ' The ValueMember IDAnagrafica is matched by FiltraRecord against
        ' ARTICOLI.IDAnagraficaFornitore, the article's last supplier.
        cmbFornitore.DataSource = dsFornit.Tables("ANAGRAFICA")
        cmbFornitore.DisplayMember = "DescrizioneNominativo"
        cmbFornitore.ValueMember = "IDAnagrafica"
    End Sub
    '################################################################################
    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub
    '################################################################################
    Public Sub AzzeraVariabili()
        ' intIDArticolo is zeroed only when none of the forms "Scarica", "Carico" and
        ' "Form_Articoli" is reported open by VerificaFormAperto. CodArtEsistente is reset in
        ' every case.
        If VerificaFormAperto("Scarica") = False Then
            If VerificaFormAperto("Carico") = False Then
                If VerificaFormAperto("Form_Articoli") = False Then
                    intIDArticolo = 0
                End If
            End If
        End If
        CodArtEsistente = False
    End Sub
    ''' <summary>
    ''' With an empty CollectionArtInDoc, it deletes the current grid row's article after a yes/no
    ''' prompt. Otherwise it deletes every ID held in the collection after one prompt for all of
    ''' them.
    ''' </summary>
    Private Sub btnElimina_Click(sender As Object, e As EventArgs)
        Try
            If CollectionArtInDoc.Count = 0 Then
                If MessageBox.Show("Eliminare l'articolo corrente?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                    Dim numriga As Integer = dgArticolo.CurrentCell.RowIndex
                    numriga = dgArticolo.CurrentRow.Index

                    ' Column 0 is the hidden IDArticolo column.
                    intIDArticolo = dgArticolo.Item(0, numriga).Value

                    Call EliminaArticolo(intIDArticolo)
                Else
                    Exit Sub
                End If
            Else
                If MessageBox.Show("Procedere con l'eliminazione delle " & CollectionArtInDoc.Count & " voci selezionate?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    For Each idArtSelezionato As Object In CollectionArtInDoc
                        Call EliminaArticolo(idArtSelezionato)
                    Next
                Else
                    Exit Sub
                End If
            End If
            ' Reached only after a confirmed deletion, because both "No" answers leave through
            ' Exit Sub.
            CollectionArtInDoc.Clear()
        Catch ex As Exception
            MessageBox.Show("Errore in: Sub btnElimina_Click" & vbNewLine + ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Removes the article and then its rows in the price lists, production components, stock
    ''' movements and variants, in that order. An exception stops the sequence at the failing step
    ''' and is shown in a message box.
    ''' </summary>
    Sub EliminaArticolo(intIDArticolo As Integer)

        Try
            Call SQL_DeleteArticolo(intIDArticolo)
            Call SQL_DeleteInTabListiniPrezzi("WHERE IDArticolo = '" & intIDArticolo & "'")
            Call SQL_EliminaInArticolo_Prod(intIDArticolo)
            Call SQL_EliminaMovimenti("AND IDArticolo = '" & intIDArticolo & "'")
            Call SQL_EliminaRigheInTabARTICOLI_VARIANTI(intIDArticolo)

            ' Elimina in Tab UbicazioneArticolo se presente la singola ubicazione assegnata all'articolo
            Dim strWhereCriteria As String
            strWhereCriteria = "WHERE IDArticolo = '" & intIDArticolo & "'"
            ' The location row is deleted only when the count shows at least one exists.
            If SQL_ContaRecIn_TabUbicazioneArticolo(strWhereCriteria) > 0 Then
                Call SQL_Elimina_InTabUbicazioneArticolo(strWhereCriteria)
            End If

            ' Reloads the grid with the current filters so deleted articles disappear from the
            ' list.
            FiltraRecord()
        Catch ex As Exception
            MessageBox.Show("Errore in: Sub EliminaArticolo" & vbNewLine + ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' The ID arrives as text and is converted with Convert.ToInt32 before it goes into the WHERE
    ''' clause. Non-numeric text throws before any command is sent.
    ''' </summary>
    Public Sub SQL_EliminaRigheInTabARTICOLI_VARIANTI(strIntIDArticolo As String)

        Dim NewQ As String
        Dim SB As New StringBuilder

        ' A fresh connection is opened for this single DELETE and closed right after
        ' ExecuteNonQuery.
        Using cn As New SqlConnection(strConnServer)
        '-----------------------------------------------------------------------------------------
        cn.Open()

        If strIntIDArticolo <> Nothing Then
            Dim IDArticolo As Integer = Convert.ToInt32(strIntIDArticolo)
            SB.Append("WHERE IDArticolo = '" & IDArticolo & "'")
        End If
        NewQ = "DELETE FROM ARTICOLI_VARIANTI " & SB.ToString.Substring(0)

        Dim cmd As New SqlCommand(NewQ, cn)
        cmd.ExecuteNonQuery()

        cn.Close()
        End Using

    End Sub
    Public Sub ConteggioArticoli()
        ' ContaNumRecord_Articoli is called with Nothing as its argument. Its result becomes the
        ' label text.
        lblNumArt.Text = ContaNumRecord_Articoli(Nothing)
    End Sub
    ''' <summary>
    ''' Double-clicking a row and pressing the button both add the current row through the same
    ''' Aggiungi path.
    ''' </summary>
    Private Sub dgArticolo_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgArticolo.CellDoubleClick
        Call Aggiungi()
    End Sub
    Private Sub btnSeleziona_Click(sender As Object, e As EventArgs) Handles btnSeleziona.Click
        Call Aggiungi()
    End Sub
    '#####################################################################################################
    Public Sub Aggiungi()
        ' Without a current row (empty grid), nothing is added and no confirmation label appears.
        If dgArticolo.CurrentRow Is Nothing Then Exit Sub
        numriga = dgArticolo.CurrentRow.Index
        Dim valQtaRichiesta As Single
        Dim intIDArtProd As Integer
        Dim intIDCodIVA_ART_Prod As Integer
        Dim intIDContoAcq As Integer
        Dim intIDContoVen As Integer
        Dim intIDCategoriaProd As Integer
        Dim intIDTipologia As Integer
        Dim intIDFornitoreProd As Integer
        Dim valQtaDisp As Single
        Dim strCodArtProd As String
        Dim prezzoFornProd As Decimal
        Dim prezzoFornProdIvato As Decimal
        Dim strFornitore As String
        Dim strDescrArtProd As String

        ' Only the ID is taken from the grid. The full record is then reloaded, because fields
        ' such as the accounts, the type and UltimoFornitore are not among the grid columns.
        intIDArtProd = dgArticolo.Item(0, numriga).Value

        Dim strIDArtProd As String = Convert.ToString(intIDArtProd)

        ' Popolo le variabili associate all'articolo
        Dim dsDatiArt As DataSet = SQL_DSArticoli("AND IDArticolo = '" & Convert.ToInt32(strIDArtProd) & "' ")

        ' Each row returned for the ID produces one call to InsArticoliProd. A lookup by a single
        ' IDArticolo normally yields one row.
        For i As Integer = 0 To dsDatiArt.Tables(0).Rows.Count - 1

            '################################################################################
            'Codice Articolo Produzione
            '################################################################################
            If dsDatiArt.Tables(0).Rows(i)("CodiceArticolo") Is DBNull.Value Then
                strCodArtProd = ""
            Else
                strCodArtProd = Trim(dsDatiArt.Tables(0).Rows(i)("CodiceArticolo"))

            End If
            '################################################################################
            'Categorie Articolo Produzione
            '################################################################################
            If dsDatiArt.Tables(0).Rows(i)("IDcategorie") Is DBNull.Value Then
                ' A missing category is passed on as 0.
                intIDCategoriaProd = 0 'lasciare a zero
            Else
                intIDCategoriaProd = Convert.ToInt32(dsDatiArt.Tables(0).Rows(i)("IDcategorie"))
            End If

            SQL_RicavacategoriaXID(intIDCategoriaProd)

            '################################################################################
            'Descrizione Articolo Produzione
            '################################################################################
            If dsDatiArt.Tables(0).Rows(i)("Descrizione") Is DBNull.Value Then
                strDescrArtProd = ""
            Else
                strDescrArtProd = dsDatiArt.Tables(0).Rows(i)("Descrizione")
            End If

            '################################################################################
            'IDCodiceIva Articolo Produzione
            '################################################################################
            If dsDatiArt.Tables(0).Rows(i)("IDCodiceIva") Is DBNull.Value OrElse dsDatiArt.Tables(0).Rows(i)("IDCodiceIva") = 0 Then
                intIDCodIVA_ART_Prod = 0
            Else
                intIDCodIVA_ART_Prod = dsDatiArt.Tables(0).Rows(i)("IDCodiceIva")
            End If

            '################################################################################
            'PrezzoAcquistoIvaEsclusa Articolo Produzione
            '################################################################################
            If dsDatiArt.Tables(0).Rows(i)("PrezzoFornitore") Is DBNull.Value Then
                prezzoFornProd = 0
            Else
                prezzoFornProd = dsDatiArt.Tables(0).Rows(i)("PrezzoFornitore")
            End If
            '################################################################################
            'PrezzoAcquistoIvato Articolo Produzione
            '################################################################################
            If dsDatiArt.Tables(0).Rows(i)("PrezzoFornitoreIvato") Is DBNull.Value Then
                prezzoFornProdIvato = 0
            Else
                prezzoFornProdIvato = dsDatiArt.Tables(0).Rows(i)("PrezzoFornitoreIvato")
            End If
            '################################################################################
            'Fornitore Articolo Produzione
            '################################################################################
            If dsDatiArt.Tables(0).Rows(i)("IDAnagraficaFornitore") Is DBNull.Value = False AndAlso dsDatiArt.Tables(0).Rows(i)("IDAnagraficaFornitore") <> 0 Then
                intIDFornitoreProd = dsDatiArt.Tables(0).Rows(i)("IDAnagraficaFornitore")
            End If
            '################################################################################
            'IDCONTOVENDITA Articolo Produzione
            '################################################################################
            If dsDatiArt.Tables(0).Rows(i)("IDContoVendita") Is DBNull.Value Then
                ' A missing sales account becomes 0.
                intIDContoVen = 0
            Else
                intIDContoVen = dsDatiArt.Tables(0).Rows(i)("IDContoVendita")
            End If
            '################################################################################
            'IDCONTOACQUISTI  Articolo Produzione
            '################################################################################
            If dsDatiArt.Tables(0).Rows(i)("IDContoAcquisti") Is DBNull.Value Then
                ' A missing purchase account becomes 0.
                intIDContoAcq = 0
            Else
                intIDContoAcq = dsDatiArt.Tables(0).Rows(i)("IDContoAcquisti")
            End If
            '################################################################################
            'QUANTITA' DISPONIBILE   Articolo Produzione
            '################################################################################
            If dsDatiArt.Tables(0).Rows(i)("QtàDisponibile") Is DBNull.Value Then
                ' A missing available quantity is passed on as 0.
                valQtaDisp = 0
            Else
                valQtaDisp = dsDatiArt.Tables(0).Rows(i)("QtàDisponibile")
            End If



            ' Read directly, without the DBNull test used for the other fields.
            intIDTipologia = dsDatiArt.Tables(0).Rows(i)("IDTipologiaArticolo")

            ' A missing last supplier is passed on as Nothing rather than an empty string.
            If dsDatiArt.Tables(0).Rows(i)("UltimoFornitore") Is DBNull.Value Then
                strFornitore = Nothing
            Else
                strFornitore = dsDatiArt.Tables(0).Rows(i)("UltimoFornitore")
            End If


            ' The quantity box text, "1" by default, is converted to Single using the current
            ' culture. With an Italian culture, "2,5" becomes 2.5.
            If Not Single.TryParse(txtPezzi.Text, valQtaRichiesta) Then
                MessageBox.Show("Quantità non valida", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            Call InsArticoliProd(intIDArtProd, strCodArtProd, strDescrArtProd, valQtaRichiesta, prezzoFornProd, intIDCodIVA_ART_Prod, intIDContoAcq, intIDContoVen, prezzoFornProdIvato, valQtaDisp, intIDCategoriaProd, intIDTipologia, strFornitore)

        Next i

        ' Shows "Articolo Inserito". The 500 ms timer hides it again, so repeated insertions each
        ' flash the label.
        lblArtok.Visible = True
        Timer1.Start()
    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Stopped on the first tick so the label hides once per insertion; the next Aggiungi
        ' starts the timer again.
        Timer1.Stop()
        lblArtok.Visible = False
    End Sub
    '#####################################################################################################
    Public Sub InsArticoliProd(intIDArtProd As Integer, strCodArtProd As String, strDescrArtProd As String, valQtaRichiesta As Single, prezzoFornProd As Decimal, IDCodIVA_ART_Prod As Integer, intIDContoAcq As Integer, intIDContoVen As Integer, prezzoFornProdIvato As Decimal, valQtaDisp As Single, intIDCategoriaProd As Integer, intIDTipologia As Integer, strFornitore As String)
        ' Me.Owner must be a Form_Articoli, or the CType cast throws. The owner receives the
        ' component, then redraws its component grid, then recalculates its totals, in that order,
        ' so the totals include the new row.
        CType(Me.Owner, Form_Articoli).InserisciArtProd(intIDArtProd, strCodArtProd, strDescrArtProd, valQtaRichiesta, prezzoFornProd, IDCodIVA_ART_Prod, intIDContoAcq, prezzoFornProdIvato, valQtaDisp, intIDCategoriaProd, intIDTipologia, strFornitore)
        CType(Me.Owner, Form_Articoli).dgElementiArtAss.Refresh()
        CType(Me.Owner, Form_Articoli).CalcolaTotaliDett()
    End Sub
    '################################################################################
    Private Sub txtDescrizione_GotFocus(sender As Object, e As EventArgs) Handles txtDescrizione.GotFocus
        ' Highlights the focused filter field; the matching LostFocus handler restores white.
        YellowColor(txtDescrizione)
    End Sub
    Private Sub txtDescrizione_LostFocus(sender As Object, e As EventArgs) Handles txtDescrizione.LostFocus
        WhiteColor(txtDescrizione)
    End Sub
    Private Sub txtCodArticolo_GotFocus(sender As Object, e As EventArgs) Handles txtCodArticolo.GotFocus
        YellowColor(txtCodArticolo)
    End Sub
    Private Sub txtCodArticolo_LostFocus(sender As Object, e As EventArgs) Handles txtCodArticolo.LostFocus
        WhiteColor(txtCodArticolo)
    End Sub
    Private Sub txtCercaXBarcode_GotFocus(sender As Object, e As EventArgs) Handles txtCercaXBarcode.GotFocus
        YellowColor(txtCercaXBarcode)
    End Sub
    Private Sub txtCercaXBarcode_LostFocus(sender As Object, e As EventArgs) Handles txtCercaXBarcode.LostFocus
        WhiteColor(txtCercaXBarcode)
    End Sub
    Private Sub cmbCategoria_GotFocus(sender As Object, e As EventArgs) Handles cmbCategoria.GotFocus
        YellowColor(cmbCategoria)
    End Sub
    Private Sub cmbCategoria_LostFocus(sender As Object, e As EventArgs) Handles cmbCategoria.LostFocus
        WhiteColor(cmbCategoria)
    End Sub
    '################################################################################
    Private Sub dgElencoArticoli_RowEnter(sender As Object, e As DataGridViewCellEventArgs)
        ' Stores the entered row's hidden ID both in this form's field and in the shared
        ' intElementoSel.
        intIDArticolo = dgArticolo.Item(0, e.RowIndex).Value
        intElementoSel = dgArticolo.Item(0, e.RowIndex).Value
    End Sub
    '################################################################################
    Public Sub VisTutto()

        ' Clears description, code, category and barcode, each firing FiltraRecord through its
        ' change event. The supplier combo is not cleared, so its filter stays in force. The final
        ' call refreshes even if nothing changed.
        txtDescrizione.Text = Nothing
        txtCodArticolo.Text = Nothing
        cmbCategoria.Text = Nothing
        txtCercaXBarcode.Text = Nothing
        FiltraRecord()

    End Sub
    '################################################################################
    Private Sub txtDescrizione_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDescrizione.KeyDown
        '########################################################
        'Freccia GIU
        '########################################################
        If e.KeyCode = System.Windows.Forms.Keys.Down Then
            ' The Down arrow moves focus from the search box into the grid, so the user can browse
            ' rows without the mouse.
            dgArticolo.Focus()
        End If

    End Sub
    Private Sub txtCodArticolo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodArticolo.KeyDown
        '########################################################
        'Freccia GIU
        '########################################################
        If e.KeyCode = System.Windows.Forms.Keys.Down Then
            dgArticolo.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Choosing a category can raise both SelectedIndexChanged and TextChanged, so the query may
    ''' run twice for one choice.
    ''' </summary>
    Private Sub cmbCategoria_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCategoria.SelectedIndexChanged
        Try

            FiltraRecord()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Typing in the category combo refilters on every keystroke. Text that matches no item gives
    ''' SelectedValue Nothing, which FiltraRecord turns into "0", so no category filter is applied.
    ''' </summary>
    Private Sub cmbCategoria_TextChanged(sender As Object, e As EventArgs) Handles cmbCategoria.TextChanged

        FiltraRecord()

    End Sub
    Private Sub txtDescrizione_TextChanged(sender As Object, e As EventArgs) Handles txtDescrizione.TextChanged

        FiltraRecord()

    End Sub
    Private Sub txtCodArticolo_TextChanged(sender As Object, e As EventArgs) Handles txtCodArticolo.TextChanged

        FiltraRecord()

    End Sub
    ''' <summary>
    ''' Runs on every key release in the barcode box. It first clears code, category and description
    ''' so the barcode is searched on its own, apart from any supplier still selected.
    ''' </summary>
    Private Sub txtCercaXBarcode_KeyUp(sender As Object, e As KeyEventArgs) Handles txtCercaXBarcode.KeyUp

        txtCodArticolo.Text = Nothing
        cmbCategoria.Text = Nothing
        txtDescrizione.Text = Nothing

        FiltraRecord()

    End Sub
    Private Sub ContextMenuVisColonne_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ContextMenuVisColonne.ItemClicked

        ' The check mark is flipped by hand to show the new visibility state of the columns.
        If CType(e.ClickedItem, ToolStripMenuItem).Checked Then
            CType(e.ClickedItem, ToolStripMenuItem).Checked = False
        Else
            CType(e.ClickedItem, ToolStripMenuItem).Checked = True
        End If

        e.ClickedItem.ToString()
        ' Only the item text "Prz. Acquisto" is handled. It toggles both price columns, each
        ' independently; they stay in step because the designer makes both visible at start.
        Select Case e.ClickedItem.ToString

            Case "Prz. Acquisto"

                If dgArticolo.Columns("PrezzoFornitore_").Visible = True Then
                    dgArticolo.Columns("PrezzoFornitore_").Visible = False
                Else
                    dgArticolo.Columns("PrezzoFornitore_").Visible = True
                End If
                If dgArticolo.Columns("PrezzoFornitoreIvato_").Visible = True Then
                    dgArticolo.Columns("PrezzoFornitoreIvato_").Visible = False
                Else
                    dgArticolo.Columns("PrezzoFornitoreIvato_").Visible = True
                End If

        End Select
    End Sub
    '#########################################################################################################
    Private Sub LinkColonne_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkColonne.LinkClicked
        ' The menu opens just under the link, in form coordinates. With the panel at (111, 371)
        ' and a link height of 13, it appears at (111, 384).
        Dim LocazioneX As Integer = PanVisualizzaColonne.Location.X
        Dim LocazioneY As Integer = PanVisualizzaColonne.Location.Y
        Dim altezzaLink As Integer = LinkColonne.Height
        LocazioneY += altezzaLink
        ContextMenuVisColonne.Show(Me, LocazioneX, LocazioneY)
    End Sub
    '################################################################################
    Private Sub cmbFornitore_GotFocus(sender As Object, e As EventArgs) Handles cmbFornitore.GotFocus
        YellowColor(cmbFornitore)
    End Sub
    Private Sub cmbFornitore_LostFocus(sender As Object, e As EventArgs) Handles cmbFornitore.LostFocus
        WhiteColor(cmbFornitore)
    End Sub
    ''' <summary>
    ''' Same refiltering rule as the category combo; an empty supplier text means no supplier
    ''' filter.
    ''' </summary>
    Private Sub cmbFornitore_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFornitore.SelectedIndexChanged
        FiltraRecord()
    End Sub
    Private Sub cmbFornitore_TextChanged(sender As Object, e As EventArgs) Handles cmbFornitore.TextChanged
        FiltraRecord()
    End Sub
    '#########################################################################################################
    Public Function NumerIDArt(intIDArt As Integer) As Integer
        Dim RowInd As Integer

        Dim Nriga As Integer = 0


        While Nriga <> dgArticolo.RowCount
            If dgArticolo.Rows(Nriga).Cells("IDArticolo").Value = intIDArt Then
                RowInd = Nriga
            End If
            Nriga += 1
        End While
        Return RowInd
    End Function
    '#########################################################################################################
    Public Sub FiltraRecord()
        '########################################################
        ' Filtra DB in base alle chiavi disponibili in B.D.
        '########################################################
        Try

            ' Builds extra AND clauses from the filter controls, with parameters for the text
            ' filters, then reloads the grid.
            Dim SB As New StringBuilder
            Dim parametri As New List(Of SqlParameter)

            Dim cn As SqlConnection
            Dim da As SqlDataAdapter
            Dim ds As DataSet

            'Controllo se la ricerca viene fatta per Categoria
            '------------------------------------------
            If Len2(cmbCategoria.Text) = 0 Then
                ' The hidden txtIDCategoria holds the selected category ID, or "0" when the combo
                ' is empty.
                txtIDCategoria.Text = "0"
            Else
                ' Convert.ToInt32 of a Nothing SelectedValue gives 0, so text typed without
                ' choosing an item leaves the ID at "0".
                txtIDCategoria.Text = Convert.ToInt32(cmbCategoria.SelectedValue)
            End If
            'Controllo se la ricerca viene fatta per Fornitore
            '------------------------------------------
            If Len2(cmbFornitore.Text) = 0 Then
                ' Same rule for the supplier, stored in the hidden txtIDFornitore.
                txtIDFornitore.Text = "0"
            Else
                txtIDFornitore.Text = Convert.ToInt32(cmbFornitore.SelectedValue)
            End If

            If Trim(txtDescrizione.Text) <> String.Empty Then
                ' "Starts with" binds "text%", and "contains" binds "%text%". For the text filtro,
                ' the first matches "filtro olio" only, while the second also matches "olio
                ' filtro".
                If opzCheiniziaPerDescr.Checked = True Then
                    Dim strDescrizione As String = Trim(txtDescrizione.Text)
                    SB.Append(" AND ARTICOLI.Descrizione LIKE @Descrizione")
                    parametri.Add(New SqlParameter("@Descrizione", strDescrizione & "%"))
                Else
                    Dim strDescrizione As String = Trim(txtDescrizione.Text)
                    SB.Append(" AND ARTICOLI.Descrizione LIKE @Descrizione")
                    parametri.Add(New SqlParameter("@Descrizione", "%" & strDescrizione & "%"))

                End If
            End If

            If Trim(txtCodArticolo.Text) <> String.Empty Then
                ' The article code is always a prefix match: "AB" finds "AB12" but not "XAB".
                SB.Append(" AND ARTICOLI.CodiceArticolo LIKE @CodiceArticolo")
                parametri.Add(New SqlParameter("@CodiceArticolo", Trim(txtCodArticolo.Text) & "%"))
            End If

            If Trim(txtCercaXBarcode.Text) <> String.Empty Then
                ' The barcode must match exactly, after trimming spaces.
                SB.Append(" AND ARTICOLI.Barcode = @Barcode")
                parametri.Add(New SqlParameter("@Barcode", Trim(txtCercaXBarcode.Text)))
            End If

            ' The category clause is added only when the combo has text and a real ID was
            ' resolved, so unmatched typed text adds no condition.
            If Len2(cmbCategoria.Text) <> 0 And txtIDCategoria.Text <> "0" Then
                SB.Append(" AND ARTICOLI.IDcategorie = '" & Trim(txtIDCategoria.Text) & "'")
            End If

            ' Same two conditions for the supplier, matched against the article's last supplier.
            If Len2(cmbFornitore.Text) <> 0 And txtIDFornitore.Text <> "0" Then
                SB.Append(" AND ARTICOLI.IDAnagraficaFornitore = '" & Trim(txtIDFornitore.Text) & "'")
            End If

            Dim strCriteria As String
            Dim strSql As String

            Dim bit As Boolean
            ' 0 becomes False, which turns into 'False' in the SQL text and bit 0 in SQL Server.
            ' Only non-assembled articles are listed.
            bit = 0

            ' Every clause starts with " AND ", so the string can be appended straight after the
            ' fixed WHERE conditions. It is empty when no filter is set.
            strCriteria = SB.ToString.Substring(0)
            '################################################################################################################
            strSql = "SELECT ARTICOLI.IDArticolo, ARTICOLI.CodiceArticolo, ARTICOLI.IDcategorie, CATEGORIE.categoria, ARTICOLI.Descrizione, " _
                   & "ARTICOLI.UM, ARTICOLI.PrezzoFornitore, ARTICOLI.PrezzoFornitoreIvato, ARTICOLI.IDCodiceIva, ANAGRAFICA.IDAnagrafica, " _
                   & "ANAGRAFICA.DescrizioneNominativo, ARTICOLI.Barcode, ARTICOLI.Assemblato, ARTICOLI.selezionato, ARTICOLI.QtàMinima, " _
                   & "ARTICOLI.QtàDisponibile, ARTICOLI.CostoMedio, ARTICOLI.CodiceArtSostituito, ARTICOLI.IDTipologiaArticolo " _
                   & "FROM  ARTICOLI LEFT OUTER JOIN " _
                   & "ANAGRAFICA ON ARTICOLI.IDAnagraficaFornitore = ANAGRAFICA.IDAnagrafica LEFT OUTER JOIN " _
                   & "CATEGORIE ON ARTICOLI.IDcategorie = CATEGORIE.IDcategorie WHERE ARTICOLI.IDAzienda = '" & intIDAziendaCorrente & "' AND Assemblato ='" & bit & "' AND IDArticolo <>'" & Me.intIDArtContenitore & "'" & strCriteria & " ORDER BY ARTICOLI.Descrizione"
            '################################################################################################################
            cn = New SqlConnection(strConnServer)
            ' Only the description, code and barcode values travel as parameters. Company,
            ' container, category and supplier are already written into the SQL text.
            da = New SqlDataAdapter(strSql, cn)
            da.SelectCommand.Parameters.AddRange(parametri.ToArray())
            ds = New DataSet
            cn.Open()
            Try
                da.Fill(ds, "ARTICOLI")
            Finally
                cn.Close()
            End Try

            ' Must be False before binding, so only the designer's columns are shown, each bound
            ' by its DataPropertyName. DataMember "ARTICOLI" matches the table name used in Fill.
            dgArticolo.AutoGenerateColumns = False
            dgArticolo.DataSource = ds
            dgArticolo.DataMember = "ARTICOLI"

        Catch ex As Exception

        End Try

    End Sub
End Class
