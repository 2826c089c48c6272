Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class Elenco_Articoli
    Inherits System.Windows.Forms.Form


    Private Sub Elenco_Articoli_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        'Finestra a tutto schermo come preferenza utente
        If Mod_CreaFileConfig._VisStatoCheckBox("chkMaxElencoArticoli", "") = vbTrue Then
            Me.WindowState = FormWindowState.Maximized
        End If
        ' The grid font is applied when the form is shown, after Load has filled the grid.
        ImpostaFontEDimensioniInDg()
        ultimoFocusSelezionato()

    End Sub

    Public Sub ImpostaFontEDimensioniInDg()


        ' Font family and size are read per form, keyed by Me.Name; the size is converted to
        ' Single because the Font constructor takes a Single em-size.
        Me.dgArticolo.RowsDefaultCellStyle.Font = New Font(Mod_CreaFileConfig._NomeFontInDGrid(Me.Name), Convert.ToSingle(Mod_CreaFileConfig._DimFontInDGrid(Me.Name)), _
                                                         FontStyle.Regular)

    End Sub
    Private Sub filtroTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The timer is stopped before filtering, so each Start leads to at most one FiltraRecord
        ' call, 400 ms later.
        filtroTimer.Stop()
        FiltraRecord()
    End Sub


    Private Sub Elenco_Articoli_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The timer is created and wired here rather than in the designer; the Tick handler has no
        ' Handles clause, so AddHandler is its only hookup.
        filtroTimer = New Timer()
        filtroTimer.Interval = 400 ' Tempo di attesa, in questo caso 400 ms
        AddHandler filtroTimer.Tick, AddressOf filtroTimer_Tick

        CreaColonnaSelect()

        Me.Icon = IconaProgramma()

        ' Both selection lists start empty on every opening, so ticks from an earlier session are
        ' not carried into a new document.
        ElencoDaStampare.Clear()
        CollectionArtInDoc.Clear()

        ' Cleared before the combos are bound and the first FiltraRecord runs; it is set back to
        ' True only at the end of Load.
        bitAvviaFiltro = False
        AggiornaPosizioneColonne("dgArticolo")

        If DisabilitaPerSmart() = True Then
            ' Forcing this to 0 also makes the next check remove the sizes-and-colours entry.
            ' Removing an entry that is already gone leaves the list unchanged.
            ModuloTaglieEColori = 0
            Me.cmbTipologiaArticolo.Items.Remove("Articolo Assemblato")
            Me.cmbTipologiaArticolo.Items.Remove("Articolo Con Lotti/Scadenze")
            Me.cmbTipologiaArticolo.Items.Remove("Articolo con Numero Seriale")
            Me.cmbTipologiaArticolo.Items.Remove("Articolo Taglie e Colori")
            Me.lnkAggPrezziArtCompsto.Visible = False
            Me.lnkRicalcolaCostoArtAssemblato.Visible = False
            Me.opzVisAssemblati.Visible = False
        End If

        If ModuloTaglieEColori = 0 Then
            Me.cmbTipologiaArticolo.Items.Remove("Articolo Taglie e Colori")
        End If

        If _GestLottiSeriali() = False Then
            Me.cmbTipologiaArticolo.Items.Remove("Articolo Con Lotti/Scadenze")
            Me.cmbTipologiaArticolo.Items.Remove("Articolo con Numero Seriale")
        End If
        ' Set after the removals so the type filter starts on the show-all entry whichever options
        ' remain.
        cmbTipologiaArticolo.Text = "Visualizza Tutti"
        ' FormatNumber with 2 shows the total stock with two decimals, for example 1234.5 as
        ' 1,234.50 in the current culture.
        Me.txtGiacTotaleArt.Text = FormatNumber(contaGiacenzaArt.ToString, 2)

        Me.txtTotQtaDisponibile.Text = FormatNumber(0, 2)
        ' The zero is shown with the decimal count and currency used for document totals, so it
        ' matches the figures shown later.
        Me.txtTotValoreUnitario.Text = Format(0, RicavaFormattazioneNumeri(SQL_intNumDecTotDoc(), _TipoValuta))
        Me.txtTotValoreTotale.Text = Format(0, RicavaFormattazioneNumeri(SQL_intNumDecTotDoc(), _TipoValuta))

        ' Binding a DataSource to a ComboBox selects its first row, so the combos are filled first
        ' and their Text is cleared below to start with empty filters.
        PopolaComboBox()
        Me.txtDescrizione.Text = Nothing

        Me.txtCodArticolo.Text = Nothing
        Me.txtBarcode.Text = Nothing
        Me.cmbCategoria.Text = Nothing
        Me.cmbMarcaArticolo.Text = Nothing
        Me.cmbMarcaVeicolo.Text = Nothing
        Me.txtCercaXNominativo.Text = Nothing

        Me.chkFiltraInTempoReale.Checked = _VisStatoCheckBox("chkFiltraInTempoReale", Me.Name)
        PLaceHoldertxtDescrizione()


        Me.chkAttivaPaginazione.Checked = _VisStatoCheckBox("chkAttivaPaginazione", Me.Name)
        ' When paging is stored as off, StatoPaginazioneDati sets the paging state; otherwise the
        ' page label starts at 1.
        If _VisStatoCheckBox("chkAttivaPaginazione", Me.Name) = vbFalse Then
            StatoPaginazioneDati()
        Else
            Me.lblPageStart.Text = "1"
        End If

        ' Initial fill of the grid; the filtered count below is read from dgArticolo only after
        ' this call.
        FiltraRecord()

        bitAvviaFiltro = True '''''frena il filtro fino al caricamento dei combo


        Me.txtArtFiltrati.Text = dgArticolo.RowCount

    End Sub

    Private Sub Elenco_Articoli_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' When nothing was chosen, the shared selection values are zeroed, so code that reads them
        ' after the form closes sees 0.
        If VoceSelezionata = False Then
            intElementoSel = 0
            intIDArticolo = 0
        End If

        AzzeraVariabili()
        CollectionArtInDoc.Clear()
        txtStrCodArt.Text = Nothing


    End Sub

    ''' <summary>
    ''' The order sets the listino, categories, type counts, then item and vehicle brands; each step
    ''' binds its own combo and does not depend on the others.
    ''' </summary>
    Public Sub PopolaComboBox()

        PopolaCmbListino()
        PopolaCategorie()

        ConteggioArticoli() 'popolo cmbTipoArticolo

        PopolaCmbMarcaArticolo()
        PopolaCmbMarcaAuto()
    End Sub

    Public Sub PopolaCmbListino()


        ' Concatenating a Boolean into a string gives its text form, so the query compares
        ' abilitato with 'True'.
        Dim valore As Boolean = True
        Dim cmd As String = "SELECT Descrizione, IDListino FROM TabListiniDescrizione " &
                            "WHERE 1=1 " &
                            "  AND abilitato = '" & valore & "' " &
                            "ORDER BY IDAzienda, IDListino"

        Dim Tabella As String = "TabListiniDescrizione"
        Dim ds As New DataSet
        ds = cl._DataSet(cmd, Tabella)

        ' The table name passed to _DataSet must match the one read here, or DataSource receives
        ' Nothing.
        Me.cmbListino.DataSource = ds.Tables("TabListiniDescrizione")
        Me.cmbListino.DisplayMember = "Descrizione"
        Me.cmbListino.ValueMember = "IDListino"

    End Sub

    Public Sub PopolaCategorie()

        ' The categories dataset must expose a table named "CATEGORIE" with the columns categoria
        ' and IDcategorie used below.
        Dim ds As DataSet = SQL_DSTabCATEGORIE(Nothing)

        Me.cmbCategoria.DataSource = ds.Tables("CATEGORIE")
        Me.cmbCategoria.DisplayMember = "categoria"
        Me.cmbCategoria.ValueMember = "IDcategorie"

    End Sub

    Public Sub PopolaCmbMarcaArticolo()

        Dim ds As DataSet = cl._DataSet("SELECT IDMarcaArticolo, MarcaArticolo FROM Tab_MarcheArticoli", "Tab_MarcheArticoli")
        Me.cmbMarcaArticolo.DataSource = ds.Tables("Tab_MarcheArticoli")
        Me.cmbMarcaArticolo.DisplayMember = "MarcaArticolo"
        Me.cmbMarcaArticolo.ValueMember = "IDMarcaArticolo"

    End Sub

    Public Sub PopolaCmbMarcaAuto()

        ' All columns are fetched, but only Marca and IDMarca are bound, so those two must exist
        ' in TabVeicoli_Marche.
        Dim ds As DataSet = cl._DataSet("SELECT * FROM TabVeicoli_Marche", "TabVeicoli_Marche")
        Me.cmbMarcaVeicolo.DataSource = ds.Tables("TabVeicoli_Marche")
        Me.cmbMarcaVeicolo.DisplayMember = "Marca"
        Me.cmbMarcaVeicolo.ValueMember = "IDMarca"

    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs)
    End Sub

    Public Sub AzzeraVariabili()

        ' The article ID is cleared only when none of Scarica, Carico or Form_Articoli is open.
        ' For example, with Carico open, intIDArticolo keeps its value after this form closes.
        If VerificaFormAperto("Scarica") = False _
                    AndAlso VerificaFormAperto("Carico") = False _
                          AndAlso VerificaFormAperto("Form_Articoli") = False Then
            intIDArticolo = Nothing

        End If

        CodArtEsistente = Nothing

    End Sub

    Public Sub InserimentoInCollection()


        ' The collection is rebuilt from the grid on each call, so unticking a row and calling
        ' again removes it.
        CollectionArtInDoc.Clear()

        If dgArticolo.RowCount = 0 Then Exit Sub
        Dim i As Integer = Nothing
        Dim conteggio As Integer = Nothing
        ' Rows are scanned from index 0. A row whose checkbox value is DBNull is skipped and
        ' scanning continues with the next row.
        Do Until i = dgArticolo.RowCount
            If dgArticolo.Item("seleziona", i).Value Is DBNull.Value Then
                i += 1
                Continue Do
            Else
                Dim [boolean] = CType(dgArticolo.Item("seleziona", i).Value, Boolean)
            End If

            ' For example, with rows 0 and 2 ticked and row 1 False, the IDs of rows 0 and 2 are
            ' added in that order.
            If CType(dgArticolo.Item("seleziona", i).Value, Boolean) = True Then 'mette tutti gli item selezionati in una collection
                conteggio += dgArticolo.Item("seleziona", i).Value  'se viene selezionato almeno un articolo esegue le funzioni 
                ' intIDArticolo is overwritten on each ticked row, so after the loop it holds the
                ' ID of the last ticked row scanned.
                intIDArticolo = dgArticolo.Item("IDArticolo", i).Value()


                CollectionArtInDoc.Add(intIDArticolo, Nothing, Nothing, Nothing)
            End If
            i += 1
        Loop

    End Sub

End Class
