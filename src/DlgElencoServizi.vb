Imports System.Text
''' <summary>
''' Lists rows of TabServiziOfferti in dgServizi, narrowed by the two search combos, and hands the
''' chosen row to the owner form. An owner normally calls PopolaComboBox first, so the combos and
''' the Tipologia column have lists, then Visualizza or VisualizzaPerPlanning to store the calling
''' context and load the grid, and then shows the dialog. Me.Owner must be set, because the insert
''' methods cast it to Form_Documenti, FormSkIntervento or Form_Articoli.
''' </summary>
Public Class DlgElencoServizi


    ''' <summary>
    ''' IDServizi of the row last entered in the grid, taken from column 0. Zero means no row, and
    ''' EliminaRigaCorrente then does nothing; it is reset to 0 after a delete.
    ''' </summary>
    Private intIDServizio As Integer
    ''' <summary>
    ''' Document ID written into the IDDocumento column of every line that AggiungiInDoc adds to the
    ''' owner's grid.
    ''' </summary>
    Private intIDDocAttivo As Integer
    ''' <summary>
    ''' Document type code that picks the branch in AggiungiInDoc; codes with no branch add nothing.
    ''' </summary>
    Private intIDTipoDocAttivo As Integer
    ''' <summary>
    ''' Year of the date passed to Visualizza, written to the Anno column of inserted lines.
    ''' VisualizzaPerPlanning does not set it, so it keeps any earlier value.
    ''' </summary>
    Private intAnnoDocumento As Integer

    Private Registra As Boolean

    Public esito As Boolean
    ''' <summary>
    ''' Grid row index shared between the click handlers and the insert methods, which read the
    ''' quantity from it before re-reading the current cell.
    ''' </summary>
    Private numRiga As Integer
    Private intNumeroRegistro As Integer
    ''' <summary>
    ''' Net unit price of the chosen service, rounded to SQL_intNumDecPrz decimals before use.
    ''' </summary>
    Private prezzoImponibile As Decimal
    Private AliqIVA As Decimal
    Private ImportoRigaIvato As Decimal
    Private qtaInserita As Single
    ''' <summary>
    ''' The three discounts are set to 0 at the start of AggiungiInDoc and written unchanged into
    ''' the new line.
    ''' </summary>
    Private intsconto1 As Single
    Private intsconto2 As Single
    Private intsconto3 As Single

    ''' <summary>
    ''' Document number shown on the owner form, copied into the NumDoc column of each inserted
    ''' line.
    ''' </summary>
    Private strNumDoc As String
    ''' <summary>
    ''' True only after SelezionaVoce found a row to pick, False if the grid was empty.
    ''' </summary>
    Private VoceSelezionata As Boolean
    ''' <summary>
    ''' Account type passed to PopolaComboBox and kept here.
    ''' </summary>
    Private strTipologiaCOnto As String
    Private bitModificavalore As Boolean
    ''' <summary>
    ''' Name of the calling form, compared with exact literal strings in the click handlers to
    ''' decide where the chosen service goes; a name that matches none inserts nothing.
    ''' </summary>
    Private FormChiamante As String

    ''' <summary>
    ''' Gate for the four combo change handlers. It starts as False, so the binding and text changes
    ''' made by PopolaComboBox and Visualizza before the form loads do not re-query; Visualizza runs
    ''' Filtra itself. Load sets it to True at the end.
    ''' </summary>
    Private bitAvviaFiltro As Boolean
    Public _intIDVeicolo As Integer

    ''' <summary>
    ''' Runs once when the dialog is first shown, after the owner has usually filled the combos and
    ''' the grid.
    ''' </summary>
    Private Sub DlgElencoServizi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        bitAvviaFiltro = False
        ' Clears the shared selection, so a value other than 0 afterwards comes from a pick made
        ' in this dialog.
        intElementoSel = 0

        ' Builds the price format from the configured decimals; with SQL_intNumDecPrz = 3 the
        ' format is "N3" and 12.5 shows as 12.500 in the current culture.
        Prezzo.DefaultCellStyle.Format = "N" & Convert.ToString(SQL_intNumDecPrz)
        ' From here on, typing or choosing in a combo re-filters the grid.
        bitAvviaFiltro = True
    End Sub
    ''' <summary>
    ''' Fills both search combos and the Tipologia lookup, and leaves both filters blank. It must
    ''' run before Visualizza, which reads SelectedValue from the combos.
    ''' </summary>
    Public Sub PopolaComboBox(ByVal strTipologia As String)
        strTipologiaCOnto = strTipologia

        ' POPOLA COMBO BOX COD TARIFFA
        Call PopolaCmbCodTariffa()
        ' Binding a DataTable selects its first row, so the text is cleared to start with no
        ' tariff filter; the same applies to the description combo below.
        cmbCodTariffa.Text = vbNullString
        ' POPOLA COMBO BOX DESCRIZIONE
        Call PopolaCmbDescrizioneServizio()
        cmbDescrizioneServizio.Text = vbNullString

        ' POPOLA COLONNA TIPO DI CONTO
        Call PopolaCmbTipoContoInDgrid()

    End Sub

    ''' <summary>
    ''' Stores the document context for later inserts and loads the grid. A non-empty strCodTariffa
    ''' is put in the combo text so the list opens filtered on that code.
    ''' </summary>
    Public Sub Visualizza(ByVal intTipoDoc As Integer, ByVal intIDDoc As Integer, ByVal strNomeForm As String, ByVal DataDocumento As DateTime, ByVal strCodTariffa As String)


        intAnnoDocumento = DataDocumento.Year

        bitModificavalore = False

        intIDTipoDocAttivo = intTipoDoc
        intIDDocAttivo = intIDDoc

        FormChiamante = strNomeForm

        ' Len2 is given the text, and a result of 0 is treated as a blank box here and in every
        ' filter routine below.
        If Len2(strCodTariffa) <> 0 Then
            cmbCodTariffa.Text = strCodTariffa
        End If

        Dim CodTariffa As Integer
        Dim DescrizioneSrvizio As Integer


        ' Both boxes blank: the whole list is shown, sorted by description.
        If Len2(cmbCodTariffa.Text) = 0 And Len2(cmbDescrizioneServizio.Text) = 0 Then
            CodTariffa = 0
            txtIDTariffa.Text = Nothing

            Filtra(0, 0, True)
            Exit Sub
        End If

        If Len2(cmbCodTariffa.Text) = 0 Then
            CodTariffa = 0
        Else
            ' The ID comes from SelectedValue, not from the typed text. If no item is selected,
            ' SelectedValue is Nothing and Convert.ToInt32 returns 0, which Filtra treats as no
            ' filter on that field.
            CodTariffa = Convert.ToInt32(cmbCodTariffa.SelectedValue)
        End If

        If Len2(cmbDescrizioneServizio.Text) = 0 Then
            DescrizioneSrvizio = 0
        Else
            DescrizioneSrvizio = Convert.ToInt32(cmbDescrizioneServizio.SelectedValue)
        End If
        Filtra(CodTariffa, DescrizioneSrvizio, True)
    End Sub

    ''' <summary>
    ''' Entry point for planning callers. It stores the context without a date and always lists
    ''' every service, whatever the combo text.
    ''' </summary>
    Public Sub VisualizzaPerPlanning(ByVal intTipoDoc As Integer, ByVal intIDDoc As Integer, ByVal strNomeForm As String)


        bitModificavalore = False
        intIDTipoDocAttivo = intTipoDoc
        intIDDocAttivo = intIDDoc
        FormChiamante = strNomeForm

        Filtra(0, 0, True)
    End Sub

    ''' <summary>
    ''' Rebinds the tariff combo to a fresh copy of TabServiziOfferti_CodTariffa. CodTariffa is
    ''' shown and IDCodTariffa becomes SelectedValue, which is the ID that Filtra receives.
    ''' </summary>
    Public Sub PopolaCmbCodTariffa()

        Dim ds As New DataSet
        Dim strSql As String = "SELECT * FROM TabServiziOfferti_CodTariffa"

        ds = cl._DataSet(strSql, "TabServiziOfferti_CodTariffa")
        cmbCodTariffa.DataSource = ds.Tables("TabServiziOfferti_CodTariffa")
        cmbCodTariffa.DisplayMember = "CodTariffa"
        cmbCodTariffa.ValueMember = "IDCodTariffa"
    End Sub
    ''' <summary>
    ''' Same as the tariff combo, but the rows are sorted by DescrizioneServizio and IDDescrizione
    ''' is the value.
    ''' </summary>
    Public Sub PopolaCmbDescrizioneServizio()

        Dim ds As New DataSet
        Dim strSql As String = "SELECT * FROM TabServiziOfferti_Descrizione Order By DescrizioneServizio"

        ds = cl._DataSet(strSql, "TabServiziOfferti_Descrizione")
        cmbDescrizioneServizio.DataSource = ds.Tables("TabServiziOfferti_Descrizione")
        cmbDescrizioneServizio.DisplayMember = "DescrizioneServizio"
        cmbDescrizioneServizio.ValueMember = "IDDescrizione"
    End Sub

    ''' <summary>
    ''' Gives the grid's Tipologia combo column its lookup, so each row's IDTipoConto (its
    ''' DataPropertyName) is shown as the matching Tipologia text.
    ''' </summary>
    Public Sub PopolaCmbTipoContoInDgrid()


        Dim ds As DataSet = DS_Tab_TipoConto(Nothing, Nothing)

        Dim cmbTipoConto As New DataGridViewComboBoxColumn
        ' The instance created with New on the previous line is replaced by the grid's own column,
        ' so the settings below apply to the displayed column.
        cmbTipoConto = dgServizi.Columns("Tipologia")
        cmbTipoConto.DataSource = ds.Tables("Tab_TipoConto")
        cmbTipoConto.DisplayMember = "Tipologia"
        cmbTipoConto.ValueMember = "IDTipoConto"

    End Sub

    ''' <summary>
    ''' Keeps intIDServizio in step with the current row; column 0 is the hidden IDServizi column,
    ''' the first one added in the designer.
    ''' </summary>
    Private Sub dgServizi_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgServizi.RowEnter
        intIDServizio = dgServizi.Item(0, e.RowIndex).Value

    End Sub

    ''' <summary>
    ''' Reloads the grid from SQL_DSTabServiziOfferti; an ID of 0 means no filter on that field.
    ''' </summary>
    Public Sub Filtra(ByVal IDCodTariffa As Integer, ByVal IDDescrizioneServizio As Integer, ByVal bitOrdinaPerDescr As Boolean)
        Dim ds As DataSet = SQL_DSTabServiziOfferti(IDCodTariffa, IDDescrizioneServizio, bitOrdinaPerDescr)
        ' With column generation off, only the designer columns appear, each filled through its
        ' DataPropertyName; a renamed query field would leave its column blank.
        dgServizi.AutoGenerateColumns = False

        dgServizi.DataSource = ds
        ' Must match the table name that SQL_DSTabServiziOfferti gives its DataSet.
        dgServizi.DataMember = "TabServiziOfferti"
    End Sub

    ''' <summary>
    ''' Closes with OK even though nothing is picked, so the result does not say whether a service
    ''' was chosen; the shared intElementoSel is cleared to 0 for that.
    ''' </summary>
    Private Sub btnEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsci.Click
        intElementoSel = 0
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' The Delete key goes through the same confirmed delete as the Elimina button.
    ''' </summary>
    Private Sub dgServizi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgServizi.KeyDown
        If e.KeyCode = Keys.Delete Then
            Call EliminaRigaCorrente()
        End If
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Call EliminaRigaCorrente()
    End Sub
    ''' <summary>
    ''' Asks for confirmation, deletes the service in intIDServizio, then reloads the grid with the
    ''' filters still shown in the combos. The reload repeats the logic in Visualizza: both boxes
    ''' blank lists everything, otherwise each non-blank box adds its SelectedValue as a filter.
    ''' </summary>
    Public Sub EliminaRigaCorrente()

        If intIDServizio = 0 Or intIDServizio = 0 Then Exit Sub

        Dim MIORISP As String
        Dim z As Integer
        MIORISP = (MessageBox.Show("Vuoi eliminare il record corrente?", "Conferma eliminazione", MessageBoxButtons.YesNo))
        If MIORISP = vbYes Then
            z = dgServizi.CurrentRow.Index
            Elimina(intIDServizio)
            ' Cleared so a second Delete press does nothing until another row is entered.
            intIDServizio = 0

            Dim CodTariffa As Integer
            Dim DescrizioneSrvizio As Integer

            If Len2(cmbCodTariffa.Text) = 0 And Len2(cmbDescrizioneServizio.Text) = 0 Then
                CodTariffa = 0
                txtIDTariffa.Text = Nothing
                Filtra(0, 0, True)
                Exit Sub
            End If
            If Len2(cmbCodTariffa.Text) = 0 Then
                CodTariffa = 0
            Else
                CodTariffa = Convert.ToInt32(cmbCodTariffa.SelectedValue)
            End If

            If Len2(cmbDescrizioneServizio.Text) = 0 Then
                DescrizioneSrvizio = 0
            Else
                DescrizioneSrvizio = Convert.ToInt32(cmbDescrizioneServizio.SelectedValue)
            End If

            Filtra(CodTariffa, DescrizioneSrvizio, True)
        ElseIf MIORISP = vbNo Then
        End If
    End Sub

    ''' <summary>
    ''' Deletes the TabServiziOfferti row with this IDServizi at once, with no confirmation; callers
    ''' must ask first, as EliminaRigaCorrente does.
    ''' </summary>
    Public Sub Elimina(ByVal intID As Integer)

        Dim strSql As String
        strSql = "DELETE FROM TabServiziOfferti  WHERE IDServizi = '" & intID & "'"

        cl._sql_comando(strSql)
    End Sub

    ''' <summary>
    ''' Makes the last grid row current through its column 1 cell; it needs at least one row, since
    ''' with an empty grid j is -1.
    ''' </summary>
    Public Sub SpostaUltimoRecord()

        Dim j As Integer
        j = Me.dgServizi.RowCount - 1
        Me.dgServizi.CurrentCell = dgServizi.Item(1, j)
    End Sub

    ''' <summary>
    ''' With Form_Appuntamento open, a double-click picks the row and closes the dialog. Otherwise
    ''' it inserts into the calling form and leaves the dialog open; Form_DDTFornitori and unknown
    ''' callers add nothing. Unlike the Scegli button, it never shows the confirmation label.
    ''' </summary>
    Private Sub dgServizi_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgServizi.DoubleClick
        If dgServizi.RowCount = 0 Then Exit Sub

        Dim cel As DataGridViewCell
        cel = dgServizi.CurrentCell

        numRiga = cel.RowIndex

        If VerificaFormAperto("Form_Appuntamento") Then
            Call SelezionaVoce()
            Exit Sub
        End If


        ' Records the ID in the shared selection and in intIDServizio before the insert methods
        ' read the row.
        intElementoSel = dgServizi(0, numRiga).Value
        intIDServizio = dgServizi(0, numRiga).Value

        If FormChiamante = "Form_Documenti" Then
            Call AggiungiInDoc()
        ElseIf FormChiamante = "Form_DDTFornitori" Then
        ElseIf FormChiamante = "Form_Articoli" Then
            Call AggiungiInArticoli()
        ElseIf FormChiamante = "FormSkIntervento" Then
            Call AggiungiInDoc()
        End If

    End Sub

    ''' <summary>
    ''' For the three planning callers, the Scegli button picks the row and closes the dialog. For
    ''' document and article callers it adds a line and keeps the dialog open, so several services
    ''' can be added in turn.
    ''' </summary>
    Private Sub btnInserisci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInserisci.Click
        If dgServizi.RowCount = 0 Then Exit Sub

        'verrà inserito nel planning
        If FormChiamante = "frmInsertUpdateAppunt" Or FormChiamante = "FrmElencoInPlan" Or FormChiamante = "RegistraInPlanning" Then
            Call SelezionaVoce()
            'verrà inserito in un documento
        Else
            Dim cel As DataGridViewCell
            cel = dgServizi.CurrentCell

            numRiga = cel.RowIndex

            intElementoSel = dgServizi(0, numRiga).Value
            intIDServizio = dgServizi(0, numRiga).Value

            If FormChiamante = "Form_Documenti" Or FormChiamante = "FormSkIntervento" Then
                Call AggiungiInDoc()

            ElseIf FormChiamante = "Form_Articoli" Then

                Call AggiungiInArticoli()
            End If

        End If

        ' The confirmation label is shown on every path past the empty-grid check, including
        ' callers that inserted nothing; Timer1 (500 ms interval) hides it again.
        lblArtok.Visible = True
        Timer1.Start()
    End Sub
    ''' <summary>
    ''' Stopping on the first tick makes the label flash once instead of toggling every 500 ms.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        lblArtok.Visible = False
    End Sub
    ''' <summary>
    ''' Picks the current row for planning callers: its IDServizi goes to the shared intElementoSel,
    ''' then the dialog closes.
    ''' </summary>
    Public Sub SelezionaVoce()
        If dgServizi.RowCount = 0 Then
            VoceSelezionata = False
            Exit Sub
        End If

        VoceSelezionata = True
        numRiga = dgServizi.CurrentRow.Index

        ' Read by column name, so it does not depend on column order.
        intElementoSel = dgServizi("IDServizi", numRiga).Value

        ' Close on a modal dialog with no DialogResult makes ShowDialog return Cancel, so the pick
        ' is carried only by intElementoSel.
        Me.Close()
    End Sub
    ''' <summary>
    ''' Adds the chosen service as a component line of the owning Form_Articoli, which must be the
    ''' owner or the casts throw InvalidCastException. The article code is always "---", the net
    ''' price is rounded and the VAT-inclusive price comes from CalcoloIVA with the row's VAT code
    ''' ID.
    ''' </summary>
    Public Sub AggiungiInArticoli()

        Dim prezzoImposta As Decimal
        Dim descrizione As String
        Dim strCodArticle As String
        Dim UnitaMisura As String
        Dim IDAliquotaIva As Integer
        Dim intIDTipoConto As Integer


        strCodArticle = "---"

        ' Quantity is read from numRiga as set by the caller, before numRiga is re-read from the
        ' current cell; the two agree because both callers set it from CurrentCell just before.
        If Not IsDBNull(dgServizi("Quantità", numRiga).Value) Then
            qtaInserita = dgServizi("Quantità", numRiga).Value
        Else
            qtaInserita = 0
        End If

        Dim cel As DataGridViewCell
        cel = dgServizi.CurrentCell

        numRiga = cel.RowIndex
        intElementoSel = dgServizi(0, numRiga).Value
        intIDServizio = dgServizi(0, numRiga).Value

        descrizione = dgServizi("Descrizione", numRiga).Value

        UnitaMisura = Trim(dgServizi("UnitàMisura", numRiga).Value)

        If Not IsDBNull(dgServizi("AliquotaIVA", numRiga).Value) Then
            AliqIVA = dgServizi("AliquotaIVA", numRiga).Value
        Else
            AliqIVA = 0
        End If

        If Not IsDBNull(dgServizi("IdCodiceIva", numRiga).Value) Then
            IDAliquotaIva = dgServizi("IdCodiceIva", numRiga).Value
        Else
            IDAliquotaIva = 0
        End If

        If Not IsDBNull(dgServizi("Prezzo", numRiga).Value) Then
            prezzoImponibile = dgServizi("Prezzo", numRiga).Value
        Else
            prezzoImponibile = 0
        End If

        ' FormatNumber returns text, which is converted back to Decimal, so the value is rounded:
        ' 12.3456 with 2 decimals becomes 12.35.
        prezzoImponibile = FormatNumber(prezzoImponibile, SQL_intNumDecPrz)

        prezzoImposta = CalcoloIVA(prezzoImponibile, IDAliquotaIva)
        prezzoImposta = FormatNumber(prezzoImposta, SQL_intNumDecPrz)

        If Not IsDBNull(dgServizi("IDTipoConto", numRiga).Value) Then
            intIDTipoConto = dgServizi("IDTipoConto", numRiga).Value
        Else
            intIDTipoConto = 0
        End If

        ' After the owner receives the line, its component grid is repainted and its totals are
        ' recomputed, in that order.
        CType(Me.Owner, Form_Articoli).InserisciArtProd(0, strCodArticle, descrizione, qtaInserita, prezzoImponibile, IDAliquotaIva, intIDTipoConto, prezzoImposta, 0, 0, 0, Nothing)
        CType(Me.Owner, Form_Articoli).dgElementiArtAss.Refresh()
        CType(Me.Owner, Form_Articoli).CalcolaTotaliDett()

    End Sub

    ''' <summary>
    ''' Appends the chosen service as a new line in the owner's dgDettagli: types 1, 2, 4 to 9, 12
    ''' and 14 expect a Form_Documenti owner, and 16 expects a FormSkIntervento owner. It reads the
    ''' grid row once, then fills every line column with either row data or fixed values, and asks
    ''' the owner to format and recalculate that line.
    ''' </summary>
    Public Sub AggiungiInDoc()

        Dim intIDTipoConto As Integer
        Dim prezzoImposta As Decimal
        Dim Provvigione As Decimal
        Dim intCodArticolo As Integer
        Dim strCodArticle As String = "---"
        Dim intIDListino As Integer = 0

        Dim descrizione As String
        Dim UnitaMisura As String
        Dim IDAliquotaIva As Integer
        Dim intscontoblocc As Integer
        Dim strListino As String
        Dim strModalitaListino As String
        Dim intIDModListino As Integer
        Dim intIDcategoria As Integer
        Dim intIDMagazzino As Integer
        Dim intIDarticolo As Integer

        'ARTICOLO DI MAGAZZINO
        intsconto1 = 0 : intsconto2 = 0 : intsconto3 = 0


        'PRENDE DATI DALLA GRID DEGLI ARTICOLI
        'PRENDE ID RIGA
        If Not IsDBNull(dgServizi("Quantità", numRiga).Value) Then
            ' An empty quantity becomes 0 in the new line.
            qtaInserita = dgServizi("Quantità", numRiga).Value
        Else
            qtaInserita = 0
        End If

        'PRENDE dati riga
        Dim cel As DataGridViewCell
        cel = dgServizi.CurrentCell

        numRiga = cel.RowIndex
        intElementoSel = dgServizi(0, numRiga).Value
        intIDServizio = dgServizi(0, numRiga).Value

        descrizione = dgServizi("Descrizione", numRiga).Value

        UnitaMisura = Trim(dgServizi("UnitàMisura", numRiga).Value)

        Dim intAliq As Integer
        ' intAliq holds the VAT code ID, and 0 stands for none. It decides whether the line shows
        ' a prompt or the VAT description, and it feeds CalcoloIVA.
        If Not IsDBNull(dgServizi("IdCodiceIva", numRiga).Value) Then
            intAliq = dgServizi("IdCodiceIva", numRiga).Value
        Else
            intAliq = 0
        End If

        If Not IsDBNull(dgServizi("AliquotaIVA", numRiga).Value) Then
            AliqIVA = dgServizi("AliquotaIVA", numRiga).Value
        Else
            AliqIVA = 0
        End If

        If Not IsDBNull(dgServizi("Prezzo", numRiga).Value) Then
            prezzoImponibile = dgServizi("Prezzo", numRiga).Value
        Else
            prezzoImponibile = 0
        End If

        ' Same rounding as in AggiungiInArticoli, so the document line gets the price as the grid
        ' displays it.
        prezzoImponibile = FormatNumber(prezzoImponibile, SQL_intNumDecPrz)


        If Not IsDBNull(dgServizi("IDTipoConto", numRiga).Value) Then
            intIDTipoConto = dgServizi("IDTipoConto", numRiga).Value
        Else
            intIDTipoConto = 0
        End If

        'INSERIMENTO NEL DOCUMENTO
        Select Case intIDTipoDocAttivo
            'case = 16 è inserimento preventivi, skadenze
            'Case = 3  è inserimento in un dlg per prevdi 
            'Case = 10 è appuntamento
            'Case = 11 la pg skio nei pregressi
            'Case = 13 is form news
            'Case = 15 è appunamento planning
            'Case 4, 5, 6, 6, 7, 8, 9, 13 fatture, note di accredito, note di addebito, bolle di vendita, doc di reso da cliente
            'Case 2, 12 preventivo, ordine
            'Case 1 fattura di agenzia


            Case 1, 2, 4, 5, 6, 7, 8, 9, 12, 14
                ' Every column index below is the result of giving FnumCol the column name, so the
                ' owner's column order does not matter, only its names.
                Dim strQTA As String
                Dim frmDoc As Form_Documenti = CType(Me.Owner, Form_Documenti)

                Dim colIDRiga As Integer = FnumCol(frmDoc.dgDettagli, "IDRiga")
                Dim CStrRiferim As Integer = FnumCol(frmDoc.dgDettagli, "IDDocumento")
                Dim NumDoc As Integer = FnumCol(frmDoc.dgDettagli, "NumDoc")
                Dim CodArticolo As Integer = FnumCol(frmDoc.dgDettagli, "CodArticolo")
                Dim colDescrizione As Integer = FnumCol(frmDoc.dgDettagli, "Descrizione")
                Dim UM As Integer = FnumCol(frmDoc.dgDettagli, "UnitàM")
                Dim Aliq As Integer = FnumCol(frmDoc.dgDettagli, "AliquotaIVA")
                Dim Qta As Integer = FnumCol(frmDoc.dgDettagli, "Quantità")
                Dim colListino As Integer = FnumCol(frmDoc.dgDettagli, "Listino")
                Dim colModListino As Integer = FnumCol(frmDoc.dgDettagli, "ModListino")
                Dim PrezUnit4dec As Integer = FnumCol(frmDoc.dgDettagli, "PrzUnit4dec")
                Dim PrzIvaEscl As Integer = FnumCol(frmDoc.dgDettagli, "PrzIvaEscl")
                Dim PrzIvaIncl As Integer = FnumCol(frmDoc.dgDettagli, "PrzIvaIncl")
                Dim Sconto1 As Integer = FnumCol(frmDoc.dgDettagli, "Sconto1")
                Dim Sconto2 As Integer = FnumCol(frmDoc.dgDettagli, "Sconto2")
                Dim Sconto3 As Integer = FnumCol(frmDoc.dgDettagli, "Sconto3")
                Dim TotaleImponibile As Integer = FnumCol(frmDoc.dgDettagli, "TotaleImponibile")
                Dim TotaleImposta As Integer = FnumCol(frmDoc.dgDettagli, "TotaleImposta")
                Dim Importo As Integer = FnumCol(frmDoc.dgDettagli, "Importo")
                Dim ImportoIvato As Integer = FnumCol(frmDoc.dgDettagli, "ImportoIvato")
                Dim prezzoAcquisto As Integer = FnumCol(frmDoc.dgDettagli, "prezzoAcquisto")
                Dim przAcquistoIvato As Integer = FnumCol(frmDoc.dgDettagli, "przAcquistoIvato")
                Dim IDarticolo As Integer = FnumCol(frmDoc.dgDettagli, "IDarticolo")
                Dim IDCodIva As Integer = FnumCol(frmDoc.dgDettagli, "IDCodIva")
                Dim Anno As Integer = FnumCol(frmDoc.dgDettagli, "Anno")
                Dim colIDCategoria As Integer = FnumCol(frmDoc.dgDettagli, "IDCategorie")
                Dim Importo1 As Integer = FnumCol(frmDoc.dgDettagli, "Importo")
                Dim provvigioneQuoteAgenzia As Integer = FnumCol(frmDoc.dgDettagli, "Provv")
                Dim percentRic As Integer = FnumCol(frmDoc.dgDettagli, "percentRic")
                Dim CalcRitenutaAcconto As Integer = FnumCol(frmDoc.dgDettagli, "CalcRitAcconto")
                Dim Magazzino As Integer = FnumCol(frmDoc.dgDettagli, "Magazzino")
                Dim IDTipoConto As Integer = FnumCol(frmDoc.dgDettagli, "IDTipoConto")
                Dim colTipoConto As Integer = FnumCol(frmDoc.dgDettagli, "colTipoConto")
                Dim IDDocIncluso As Integer = FnumCol(frmDoc.dgDettagli, "IDDocIncluso")
                Dim IDTipoDocIncluso As Integer = FnumCol(frmDoc.dgDettagli, "IDTipoDocIncluso")
                Dim ScaricaMagazzino As Integer = FnumCol(frmDoc.dgDettagli, "ScaricaMagazzino")
                Dim SerialeLotto As Integer = FnumCol(frmDoc.dgDettagli, "SerialeLotto")
                Dim colDataScadLotto As Integer = FnumCol(frmDoc.dgDettagli, "DataScadLotto")
                Dim colIDTipologiaArt As Integer = FnumCol(frmDoc.dgDettagli, "IDTipologiaArt")


                ' Number text and cmbNr2 text are trimmed and joined: "125" and "/A" give "125/A".
                strNumDoc = (Trim(frmDoc.txtNumDoc.Text) & Trim(frmDoc.cmbNr2.Text))

                Dim ultimaRiga As Integer = 0

                'PERMETTE L'INSERIMENTO DI DATI IN UNA DATAGRID
                ultimaRiga = frmDoc.dgDettagli.RowCount

                frmDoc.dgDettagli.Rows.Add()
                frmDoc.dgDettagli.Item(CStrRiferim, ultimaRiga).Value = intIDDocAttivo
                frmDoc.dgDettagli.Item(NumDoc, ultimaRiga).Value = strNumDoc
                frmDoc.dgDettagli.Item(CodArticolo, ultimaRiga).Value = strCodArticle
                frmDoc.dgDettagli.Item(colDescrizione, ultimaRiga).Value = descrizione

                frmDoc.dgDettagli.Item(UM, ultimaRiga).Value = UnitaMisura

                ' The edit icon in the owner's col_ModArticolo column is set to the enabled image
                ' here; case 16 uses the disabled one.
                frmDoc.dgDettagli.Item("col_ModArticolo", ultimaRiga).Value = My.Resources.edita_InRiga

                If intAliq = 0 Then
                    ' No VAT code on the service: the cell shows a prompt instead of a rate.
                    frmDoc.dgDettagli.Item(Aliq, ultimaRiga).Value = "Selezionare Aliquota"
                Else
                    ' Otherwise the VAT description is followed by "  (Apri...)".
                    frmDoc.dgDettagli.Item(Aliq, ultimaRiga).Value = SQL_RicavaDescrIva(intAliq) & "  (Apri...)"
                End If

                ' Quantity is stored as text in this branch, while case 16 stores the number.
                frmDoc.dgDettagli.Item(Qta, ultimaRiga).Value = Convert.ToString(qtaInserita)
                frmDoc.dgDettagli.Item(IDCodIva, ultimaRiga).Value = intAliq
                frmDoc.dgDettagli.Item(colListino, ultimaRiga).Value = intIDListino
                ' intIDListino is always 0 here, so no price list name is shown.
                frmDoc.dgDettagli.Item(colModListino, ultimaRiga).Value = ""

                frmDoc.dgDettagli.Item(IDTipoConto, ultimaRiga).Value = intIDTipoConto
                ' Same prompt pattern as the VAT cell, keyed on the account type ID.
                If intIDTipoConto = 0 Then
                    frmDoc.dgDettagli.Item(colTipoConto, ultimaRiga).Value = "Selezionare Tipo di Conto"
                Else
                    frmDoc.dgDettagli.Item(colTipoConto, ultimaRiga).Value = Trim(SQL_RicavaTipologiaConto(intIDTipoConto)) & "  (Apri...)"
                End If


                frmDoc.dgDettagli.Item(Magazzino, ultimaRiga).Value = ""
                frmDoc.dgDettagli.Item("colIDMagazzino", ultimaRiga).Value = 0

                ' The net price goes into both the four-decimal and the VAT-excluded cells; the
                ' VAT-included cell is worked out from it with the VAT code ID.
                frmDoc.dgDettagli.Item(PrezUnit4dec, ultimaRiga).Value = prezzoImponibile

                frmDoc.dgDettagli.Item(PrzIvaEscl, ultimaRiga).Value = prezzoImponibile
                frmDoc.dgDettagli.Item(PrzIvaIncl, ultimaRiga).Value = CalcoloIVA(prezzoImponibile, intAliq)
                frmDoc.dgDettagli.Item(Sconto1, ultimaRiga).Value = intsconto1
                frmDoc.dgDettagli.Item(Sconto2, ultimaRiga).Value = intsconto2
                frmDoc.dgDettagli.Item(Sconto3, ultimaRiga).Value = intsconto3

                frmDoc.dgDettagli.Item(IDarticolo, ultimaRiga).Value = 0
                frmDoc.dgDettagli.Item(Anno, ultimaRiga).Value = intAnnoDocumento
                frmDoc.dgDettagli.Item(colIDCategoria, ultimaRiga).Value = 0
                frmDoc.dgDettagli.Item(provvigioneQuoteAgenzia, ultimaRiga).Value = 0
                frmDoc.dgDettagli.Item(percentRic, ultimaRiga).Value = 0

                frmDoc.dgDettagli.Item(prezzoAcquisto, ultimaRiga).Value = 0
                frmDoc.dgDettagli.Item(przAcquistoIvato, ultimaRiga).Value = 0
                Dim bitCalcRitA As Boolean = frmDoc.opzRitenutaAcconto.Checked
                ' The withholding flag follows the owner's checkbox when the line is added, not
                ' later changes to it.
                frmDoc.dgDettagli.Item(CalcRitenutaAcconto, ultimaRiga).Value = bitCalcRitA


                ' Formatting runs after the values are set, and CalcoliInDettagli runs last so the
                ' line totals use the price, quantity and discounts already written.
                frmDoc.FormattaCellaLottiEScadenze(ultimaRiga, 5)
                frmDoc.FormattaCellaPrezziEImporti(ultimaRiga)

                frmDoc.dgDettagli.Item(SerialeLotto, ultimaRiga).Value = Nothing
                frmDoc.dgDettagli.Item(colDataScadLotto, ultimaRiga).Value = Nothing
                ' Same value 5 as the one passed to FormattaCellaLottiEScadenze above.
                frmDoc.dgDettagli.Item(colIDTipologiaArt, ultimaRiga).Value = 5

                frmDoc.CalcoliInDettagli(ultimaRiga)
                frmDoc.dgDettagli.Refresh()

            ' Same steps as the document branch, applied to FormSkIntervento. The differences are
            ' a numeric quantity, a price list label (always "Nessun Listino", since intIDListino
            ' is 0) and the disabled edit icon.
            Case 16
                'Case = 16 È PER LE FORM skadenze e preventivi
                Dim strQTA As String
                Dim frmSk As FormSkIntervento = CType(Me.Owner, FormSkIntervento)
                Dim colIDRiga As Integer = FnumCol(frmSk.dgDettagli, "IDRiga")
                Dim CStrRiferim As Integer = FnumCol(frmSk.dgDettagli, "IDDocumento")
                Dim NumDoc As Integer = FnumCol(frmSk.dgDettagli, "NumDoc")
                Dim CodArticolo As Integer = FnumCol(frmSk.dgDettagli, "CodArticolo")
                Dim colDescrizione As Integer = FnumCol(frmSk.dgDettagli, "Descrizione")
                Dim UM As Integer = FnumCol(frmSk.dgDettagli, "UnitàM")
                Dim Aliq As Integer = FnumCol(frmSk.dgDettagli, "AliquotaIVA")
                Dim Qta As Integer = FnumCol(frmSk.dgDettagli, "Quantità")
                Dim colListino As Integer = FnumCol(frmSk.dgDettagli, "Listino")
                Dim colModListino As Integer = FnumCol(frmSk.dgDettagli, "ModListino")
                Dim PrezUnit4dec As Integer = FnumCol(frmSk.dgDettagli, "PrzUnit4dec")
                Dim PrzIvaEscl As Integer = FnumCol(frmSk.dgDettagli, "PrzIvaEscl")
                Dim PrzIvaIncl As Integer = FnumCol(frmSk.dgDettagli, "PrzIvaIncl")
                Dim Sconto1 As Integer = FnumCol(frmSk.dgDettagli, "Sconto1")
                Dim Sconto2 As Integer = FnumCol(frmSk.dgDettagli, "Sconto2")
                Dim Sconto3 As Integer = FnumCol(frmSk.dgDettagli, "Sconto3")
                Dim TotaleImponibile As Integer = FnumCol(frmSk.dgDettagli, "TotaleImponibile")
                Dim TotaleImposta As Integer = FnumCol(frmSk.dgDettagli, "TotaleImposta")
                Dim Importo As Integer = FnumCol(frmSk.dgDettagli, "Importo")
                Dim ImportoIvato As Integer = FnumCol(frmSk.dgDettagli, "ImportoIvato")
                Dim prezzoAcquisto As Integer = FnumCol(frmSk.dgDettagli, "prezzoAcquisto")
                Dim przAcquistoIvato As Integer = FnumCol(frmSk.dgDettagli, "przAcquistoIvato")
                Dim IDarticolo As Integer = FnumCol(frmSk.dgDettagli, "IDarticolo")
                Dim IDCodIva As Integer = FnumCol(frmSk.dgDettagli, "IDCodIva")
                Dim Anno As Integer = FnumCol(frmSk.dgDettagli, "Anno")
                Dim colIDCategoria As Integer = FnumCol(frmSk.dgDettagli, "IDCategorie")
                Dim Importo1 As Integer = FnumCol(frmSk.dgDettagli, "Importo")
                Dim provvigioneQuoteAgenzia As Integer = FnumCol(frmSk.dgDettagli, "Provv")
                Dim percentRic As Integer = FnumCol(frmSk.dgDettagli, "percentRic")
                Dim CalcRitenutaAcconto As Integer = FnumCol(frmSk.dgDettagli, "CalcRitAcconto")
                Dim Magazzino As Integer = FnumCol(frmSk.dgDettagli, "Magazzino")
                Dim IDTipoConto As Integer = FnumCol(frmSk.dgDettagli, "IDTipoConto")
                Dim colTipoConto As Integer = FnumCol(frmSk.dgDettagli, "colTipoConto")
                Dim IDDocIncluso As Integer = FnumCol(frmSk.dgDettagli, "IDDocIncluso")
                Dim IDTipoDocIncluso As Integer = FnumCol(frmSk.dgDettagli, "IDTipoDocIncluso")
                Dim ScaricaMagazzino As Integer = FnumCol(frmSk.dgDettagli, "ScaricaMagazzino")
                Dim SerialeLotto As Integer = FnumCol(frmSk.dgDettagli, "SerialeLotto")
                Dim colDataScadLotto As Integer = FnumCol(frmSk.dgDettagli, "DataScadLotto")
                Dim colIDTipologiaArt As Integer = FnumCol(frmSk.dgDettagli, "IDTipologiaArt")
                strNumDoc = (Trim(frmSk.txtNumDoc.Text) & Trim(frmSk.cmbNr2.Text))

                Dim ultimaRiga As Integer = 0

                'PERMETTE L'INSERIMENTO DI DATI IN UNA DATAGRID
                ultimaRiga = frmSk.dgDettagli.RowCount

                frmSk.dgDettagli.Rows.Add()
                frmSk.dgDettagli.Item(CStrRiferim, ultimaRiga).Value = intIDDocAttivo
                frmSk.dgDettagli.Item(NumDoc, ultimaRiga).Value = strNumDoc
                frmSk.dgDettagli.Item(CodArticolo, ultimaRiga).Value = strCodArticle
                frmSk.dgDettagli.Item(colDescrizione, ultimaRiga).Value = descrizione
                frmSk.dgDettagli.Item(UM, ultimaRiga).Value = UnitaMisura
                frmSk.dgDettagli.Item(Qta, ultimaRiga).Value = qtaInserita
                frmSk.dgDettagli.Item(IDCodIva, ultimaRiga).Value = intAliq
                If intAliq = 0 Then
                    frmSk.dgDettagli.Item(Aliq, ultimaRiga).Value = "Selezionare Aliquota"

                Else
                    frmSk.dgDettagli.Item(Aliq, ultimaRiga).Value = SQL_RicavaDescrIva(intAliq) & "  (Apri...)"
                End If

                frmSk.dgDettagli.Item(colListino, ultimaRiga).Value = intIDListino

                If intIDListino = 0 Then
                    frmSk.dgDettagli.Item(colModListino, ultimaRiga).Value = "Nessun Listino"
                Else
                    frmSk.dgDettagli.Item(colModListino, ultimaRiga).Value = ModSQL_TabListiniDescrizione.RicavaNomeListino(intIDListino) & "  (Apri...)"
                End If
                frmSk.dgDettagli.Item(IDTipoConto, ultimaRiga).Value = intIDTipoConto
                If intIDTipoConto = 0 Then
                    frmSk.dgDettagli.Item(colTipoConto, ultimaRiga).Value = "Selezionare Tipo di Conto"
                Else
                    frmSk.dgDettagli.Item(colTipoConto, ultimaRiga).Value = Trim(SQL_RicavaTipologiaConto(intIDTipoConto)) & "  (Apri...)"
                End If
                frmSk.dgDettagli.Item(PrezUnit4dec, ultimaRiga).Value = prezzoImponibile
                frmSk.dgDettagli.Item(PrzIvaEscl, ultimaRiga).Value = prezzoImponibile
                frmSk.dgDettagli.Item(PrzIvaIncl, ultimaRiga).Value = CalcoloIVA(prezzoImponibile, intAliq)
                frmSk.dgDettagli.Item(Sconto1, ultimaRiga).Value = intsconto1
                frmSk.dgDettagli.Item(Sconto2, ultimaRiga).Value = intsconto2
                frmSk.dgDettagli.Item(Sconto3, ultimaRiga).Value = intsconto3
                frmSk.dgDettagli.Item(IDarticolo, ultimaRiga).Value = 0
                frmSk.dgDettagli.Item("col_ModArticolo", ultimaRiga).Value = My.Resources.edita_InRigaDIsabled
                frmSk.dgDettagli.Item(Anno, ultimaRiga).Value = intAnnoDocumento
                frmSk.dgDettagli.Item(colIDCategoria, ultimaRiga).Value = 0
                frmSk.dgDettagli.Item(provvigioneQuoteAgenzia, ultimaRiga).Value = 0
                frmSk.dgDettagli.Item(percentRic, ultimaRiga).Value = 0
                frmSk.dgDettagli.Item(prezzoAcquisto, ultimaRiga).Value = 0
                frmSk.dgDettagli.Item(przAcquistoIvato, ultimaRiga).Value = 0
                Dim bitCalcRitA As Boolean = frmSk.opzRitenutaAcconto.Checked
                frmSk.dgDettagli.Item(CalcRitenutaAcconto, ultimaRiga).Value = bitCalcRitA
                frmSk.dgDettagli.Item(Magazzino, ultimaRiga).Value = ""
                frmSk.dgDettagli.Item("colIDMagazzino", ultimaRiga).Value = 0
                frmSk.FormattaCellaLottiEScadenze(ultimaRiga, 5)
                frmSk.FormattaCellaPrezziEImporti(ultimaRiga)

                frmSk.dgDettagli.Item(SerialeLotto, ultimaRiga).Value = Nothing
                frmSk.dgDettagli.Item(colDataScadLotto, ultimaRiga).Value = Nothing
                frmSk.dgDettagli.Item(colIDTipologiaArt, ultimaRiga).Value = 5

                frmSk.CalcoliInDettagli(ultimaRiga)
                frmSk.dgDettagli.Refresh()

            ' These document types are accepted but no line is added; btnInserisci still shows the
            ' confirmation label.
            Case 3, 10, 11, 13, 15

        End Select

    End Sub
    ''' <summary>
    ''' Builds and runs the service list query: services with their tariff code and description
    ''' text, optional filters on the two IDs, and an optional sort by description.
    ''' </summary>
    Public Function SQL_DSTabServiziOfferti(ByVal IDCodTariffa As Integer, ByVal IDDescrizioneServizio As Integer, ByVal bitOrdinaPerDescr As Boolean) As DataSet
        Dim strSQL, strOrdina As String
        Dim strsqlFiltro As StringBuilder = New StringBuilder
        Dim strSelect As String

        ' When bitOrdinaPerDescr is False, strOrdina stays Nothing, which adds nothing to the
        ' concatenated string, so no ORDER BY is sent; every call in this class passes True.
        If bitOrdinaPerDescr = True Then
            strOrdina = " ORDER BY TabServiziOfferti_Descrizione.DescrizioneServizio"
        End If


        ' A zero ID adds no condition. With IDCodTariffa 3 and description 0, the text added is "
        ' AND (TabServiziOfferti.IDCodTariffa = '3')".
        If IDCodTariffa <> 0 Then strsqlFiltro.Append(" AND (TabServiziOfferti.IDCodTariffa = '" & IDCodTariffa & "')")
        If IDDescrizioneServizio <> 0 Then strsqlFiltro.Append(" AND (TabServiziOfferti.IDDescrizione = '" & IDDescrizioneServizio & "')")


        'nome vere per fare filtri specifici
        strSelect = "SELECT TabServiziOfferti.IDServizi, TabServiziOfferti.UnitàMisura, TabServiziOfferti.Prezzo, TabServiziOfferti.AliquotaIVA, TabServiziOfferti.IDCoDIva, TabServiziOfferti.IDTipoConto, TabServiziOfferti.IDAzienda, TabServiziOfferti.ColoreAssociato, TabServiziOfferti.QtàServizio, TabServiziOfferti.IDCodTariffa, TabServiziOfferti.IDDescrizione, TabServiziOfferti_CodTariffa.CodTariffa, TabServiziOfferti_Descrizione.DescrizioneServizio"

        ' LEFT OUTER JOINs keep services that have no tariff code or description, with those
        ' fields null. The WHERE always drops rows whose IDTipoConto is 0 or NULL, so such
        ' services never appear here.
        strSQL = strSelect & " FROM  TabServiziOfferti LEFT OUTER JOIN " & _
           " TabServiziOfferti_CodTariffa ON TabServiziOfferti.IDCodTariffa = TabServiziOfferti_CodTariffa.IDCodTariffa LEFT OUTER JOIN " & _
           "TabServiziOfferti_Descrizione ON TabServiziOfferti.IDDescrizione = TabServiziOfferti_Descrizione.IDDescrizione" & _
           " WHERE  (TabServiziOfferti.IDServizi > 0 AND TabServiziOfferti.IDTipoConto <> 0) " & strsqlFiltro.ToString.Substring(0) & strOrdina

        Return cl._DataSet(strSQL, "TabServiziOfferti")

    End Function

    ''' <summary>
    ''' The four combo handlers share the same logic. Both SelectedIndexChanged and TextChanged can
    ''' fire for one change, so the grid may reload twice. Any exception is caught and dropped,
    ''' which leaves the grid as it was.
    ''' </summary>
    Private Sub cmbCodTariffa_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCodTariffa.SelectedIndexChanged
        If bitAvviaFiltro = False Then Exit Sub

        Try

            Dim CodTariffa As Integer
            Dim DescrizioneSrvizio As Integer

            If Len2(cmbCodTariffa.Text) = 0 And Len2(cmbDescrizioneServizio.Text) = 0 Then
                CodTariffa = 0
                txtIDTariffa.Text = Nothing
                Filtra(0, 0, True)
                Exit Sub
            End If

            If Len2(cmbCodTariffa.Text) = 0 Then
                CodTariffa = 0
            Else
                CodTariffa = Convert.ToInt32(cmbCodTariffa.SelectedValue)
            End If

            If Len2(cmbDescrizioneServizio.Text) = 0 Then
                DescrizioneSrvizio = 0
            Else
                DescrizioneSrvizio = Convert.ToInt32(cmbDescrizioneServizio.SelectedValue)
            End If

            Filtra(CodTariffa, DescrizioneSrvizio, True)

        Catch ex As Exception
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Re-filters while the tariff code is typed; the filter still uses SelectedValue, not the
    ''' typed text.
    ''' </summary>
    Private Sub cmbCodTariffa_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCodTariffa.TextChanged
        If bitAvviaFiltro = False Then Exit Sub

        Try

            Dim CodTariffa As Integer
            Dim DescrizioneSrvizio As Integer

            If Len2(cmbCodTariffa.Text) = 0 And Len2(cmbDescrizioneServizio.Text) = 0 Then
                CodTariffa = 0
                txtIDTariffa.Text = Nothing
                Filtra(0, 0, True)
                Exit Sub
            End If

            If Len2(cmbCodTariffa.Text) = 0 Then
                CodTariffa = 0
            Else
                CodTariffa = Convert.ToInt32(cmbCodTariffa.SelectedValue)
            End If

            If Len2(cmbDescrizioneServizio.Text) = 0 Then
                DescrizioneSrvizio = 0
            Else
                DescrizioneSrvizio = Convert.ToInt32(cmbDescrizioneServizio.SelectedValue)
            End If

            Filtra(CodTariffa, DescrizioneSrvizio, True)

        Catch ex As Exception
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Same re-filter, raised when a description is chosen from the list.
    ''' </summary>
    Private Sub cmbDescrizioneServizio_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDescrizioneServizio.SelectedIndexChanged
        If bitAvviaFiltro = False Then Exit Sub

        Try

            Dim CodTariffa As Integer
            Dim DescrizioneSrvizio As Integer

            If Len2(cmbCodTariffa.Text) = 0 And Len2(cmbDescrizioneServizio.Text) = 0 Then
                CodTariffa = 0
                txtIDTariffa.Text = Nothing
                Filtra(0, 0, True)
                Exit Sub
            End If

            If Len2(cmbCodTariffa.Text) = 0 Then
                CodTariffa = 0
            Else
                CodTariffa = Convert.ToInt32(cmbCodTariffa.SelectedValue)
            End If

            If Len2(cmbDescrizioneServizio.Text) = 0 Then
                DescrizioneSrvizio = 0
            Else
                DescrizioneSrvizio = Convert.ToInt32(cmbDescrizioneServizio.SelectedValue)
            End If

            Filtra(CodTariffa, DescrizioneSrvizio, True)

        Catch ex As Exception
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Same re-filter as the description is typed; clearing both boxes brings back the full list.
    ''' </summary>
    Private Sub cmbDescrizioneServizio_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDescrizioneServizio.TextChanged
        If bitAvviaFiltro = False Then Exit Sub

        Try

            Dim CodTariffa As Integer
            Dim DescrizioneSrvizio As Integer

            If Len2(cmbCodTariffa.Text) = 0 And Len2(cmbDescrizioneServizio.Text) = 0 Then
                CodTariffa = 0
                txtIDTariffa.Text = Nothing
                Filtra(0, 0, True)
                Exit Sub
            End If

            If Len2(cmbCodTariffa.Text) = 0 Then
                CodTariffa = 0
            Else
                CodTariffa = Convert.ToInt32(cmbCodTariffa.SelectedValue)
            End If

            If Len2(cmbDescrizioneServizio.Text) = 0 Then
                DescrizioneSrvizio = 0
            Else
                DescrizioneSrvizio = Convert.ToInt32(cmbDescrizioneServizio.SelectedValue)
            End If

            Filtra(CodTariffa, DescrizioneSrvizio, True)

        Catch ex As Exception
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Opens frmInsServizi to add a service, with this dialog as its owner; this method does not
    ''' reload the grid after the form closes.
    ''' </summary>
    Private Sub btnNuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuovo.Click
        Dim frm As New frmInsServizi
        frm.Owner = Me
        frm._Registra = True

        frm.popolaComboBox()
        Call frm.Nuovo()

        frm.ShowDialog()
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the tariff code dialog, then refreshes the combo so new codes appear. intElementoSel
    ''' is cleared first, so 0 afterwards means nothing was picked; the typed text is restored and
    ''' the picked ID is not selected.
    ''' </summary>
    Private Sub btnCodTariffa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCodTariffa.Click
        intElementoSel = 0

        DlgElencoServizi_CodTariffa.ShowDialog()

        Dim strTxt As String
        ' Read before PopolaCmbCodTariffa, because rebinding selects the first row and replaces
        ' the text.
        strTxt = cmbCodTariffa.Text

        Call PopolaCmbCodTariffa()

        If intElementoSel = 0 Or intElementoSel = 0 Then
            If Len2(strTxt) = 0 Then
                cmbCodTariffa.Text = Nothing
            Else
                cmbCodTariffa.Text = strTxt
            End If
            Exit Sub
        End If
        ' Selecting by value raises SelectedIndexChanged, which re-filters the grid on the picked
        ' code.
        cmbCodTariffa.SelectedValue = intElementoSel
    End Sub

    ''' <summary>
    ''' Same flow as the tariff button, for the description dialog and combo.
    ''' </summary>
    Private Sub btnDescrizioneServizio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDescrizioneServizio.Click
        intElementoSel = 0

        DlgElencoServizi_Descrizione.ShowDialog()

        Dim strTxt As String
        strTxt = cmbDescrizioneServizio.Text

        Call PopolaCmbDescrizioneServizio()


        If intElementoSel = 0 Or intElementoSel = 0 Then
            If Len2(strTxt) = 0 Then
                cmbDescrizioneServizio.Text = Nothing
            Else
                cmbDescrizioneServizio.Text = strTxt
            End If
            Exit Sub
        End If

        cmbDescrizioneServizio.SelectedValue = intElementoSel
    End Sub

    ''' <summary>
    ''' Opens frmInsServizi in edit mode for the current row, passing its grid index and IDServizi.
    ''' The combo lists are filled before PopolaTextBox loads the values, the same order btnNuovo
    ''' uses before Nuovo.
    ''' </summary>
    Private Sub btnSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalva.Click
        If dgServizi.RowCount = 0 Then Exit Sub

        Dim intnumRiga As Integer
        intnumRiga = dgServizi.CurrentRow.Index
        Dim intnumID As Integer
        intnumID = dgServizi("IDServizi", intnumRiga).Value

        Dim frm As New frmInsServizi
        frm.Owner = Me
        frm._numRiga = intnumRiga
        frm._IntIDServizio = intnumID
        frm._Registra = False
        frm.popolaComboBox()

        Call frm.PopolaTextBox()
        frm.ShowDialog()
        frm.Dispose()
    End Sub


End Class
