<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmImpostaCol
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Builds the grid and its two columns only; FormChiamante and intIDTipoDOc are not read here, so
  ''' the caller can still set them after construction, as long as it does so before the form is
  ''' shown and Load fires.
  ''' </summary>
  Public Sub New()
    InitializeComponent()
  End Sub

  'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    ' The Finally block makes the base Form release its own resources even if disposing the
    ' designer components throws.
    Try
      ' components is freed only on an explicit Dispose call (disposing True), never on the
      ' finalizer path, and only when the designer created a container.
      If disposing AndAlso components IsNot Nothing Then
        components.Dispose()
      End If
    Finally
      MyBase.Dispose(disposing)
    End Try
  End Sub

  'Richiesto da Progettazione Windows Form
  Private components As System.ComponentModel.IContainer

  'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
  'Può essere modificata in Progettazione Windows Form.  
  'Non modificarla nell'editor del codice.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmImpostaCol))
    Me.Panel1 = New System.Windows.Forms.Panel()
    Me.dgElenco = New System.Windows.Forms.DataGridView()
    Me.col_NomeColonna = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.col_Abilita = New System.Windows.Forms.DataGridViewCheckBoxColumn()
    Me.Panel1.SuspendLayout()
    CType(Me.dgElenco, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'Panel1
    '
    Me.Panel1.Controls.Add(Me.dgElenco)
    Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel1.Location = New System.Drawing.Point(0, 0)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(357, 424)
    Me.Panel1.TabIndex = 0
    '
    'dgElenco
    '
    Me.dgElenco.AllowUserToAddRows = False
    Me.dgElenco.AllowUserToDeleteRows = False
    Me.dgElenco.BackgroundColor = System.Drawing.SystemColors.Control
    Me.dgElenco.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.dgElenco.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_NomeColonna, Me.col_Abilita})
    Me.dgElenco.Cursor = System.Windows.Forms.Cursors.Hand
    Me.dgElenco.Dock = System.Windows.Forms.DockStyle.Fill
    Me.dgElenco.Location = New System.Drawing.Point(0, 0)
    Me.dgElenco.Name = "dgElenco"
    Me.dgElenco.ReadOnly = True
    Me.dgElenco.RowHeadersVisible = False
    Me.dgElenco.RowHeadersWidth = 30
    Me.dgElenco.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.Yellow
    Me.dgElenco.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Navy
    Me.dgElenco.ScrollBars = System.Windows.Forms.ScrollBars.None
    Me.dgElenco.Size = New System.Drawing.Size(357, 424)
    Me.dgElenco.TabIndex = 0
    '
    'col_NomeColonna
    '
    Me.col_NomeColonna.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
    Me.col_NomeColonna.HeaderText = "Nome Colonna"
    Me.col_NomeColonna.Name = "col_NomeColonna"
    Me.col_NomeColonna.ReadOnly = True
    '
    'col_Abilita
    '
    Me.col_Abilita.HeaderText = "Abilita"
    Me.col_Abilita.MinimumWidth = 60
    Me.col_Abilita.Name = "col_Abilita"
    Me.col_Abilita.ReadOnly = True
    Me.col_Abilita.Width = 60
    '
    'FrmImpostaCol
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.SystemColors.Info
    Me.ClientSize = New System.Drawing.Size(357, 424)
    Me.Controls.Add(Me.Panel1)
    Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "FrmImpostaCol"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Imposta Colonne"
    Me.Panel1.ResumeLayout(False)
    CType(Me.dgElenco, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub

  Friend WithEvents Panel1 As Panel
  ''' <summary>
  ''' The row builders address cells through the column Name strings col_NomeColonna and
  ''' col_Abilita, so renaming these columns in the designer breaks every builder at run time rather
  ''' than at compile time.
  ''' </summary>
  Friend WithEvents dgElenco As DataGridView
  Friend WithEvents col_NomeColonna As DataGridViewTextBoxColumn
  ''' <summary>
  ''' Both the grid and this check box column are read-only, so the ticks set by the row builders
  ''' are only displayed; nothing in this form writes a changed value back.
  ''' </summary>
  Friend WithEvents col_Abilita As DataGridViewCheckBoxColumn

  ''' <summary>
  ''' Chooses the row builder in Load; it must be set before Show or ShowDialog, and a value that no
  ''' Case matches leaves the grid empty.
  ''' </summary>
  Public FormChiamante As String

  ''' <summary>
  ''' Load reads the document type only for the document-screen callers;
  ''' ImpostaRighe_selezionaArtPerDoc also reads it to drop the list price rows.
  ''' </summary>
  Public intIDTipoDOc As Integer
  Private Sub FrmImpostaCol_Shown(sender As Object, e As EventArgs) Handles Me.Shown

  End Sub

  ''' <summary>
  ''' Runs once, before the first display, so the grid is filled and sized from FormChiamante and
  ''' intIDTipoDOc as they stand at that moment; changing them afterwards has no effect.
  ''' </summary>
  Private Sub FrmImpostaCol_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    ' Replaces the icon that InitializeComponent loaded from the form resources with the one
    ' IconaProgramma returns.
    Me.Icon = IconaProgramma()
    ' Only one builder runs per load, and each one appends to a grid that is still empty at this
    ' point.
    Select Case FormChiamante
      Case "Elenco_Articoli"
        ImpostaRighe_FormElencoArticoli()
      Case "selezionaArt"
        ImpostaRighe_selezionaArtPerDoc()
      ' All these callers share the same choice by document type, so a new calling screen that
      ' shows document rows must be added to this list or it gets no rows.
      Case "Form_Documenti", "Form_FattCaricoMagazzino", "Form_Impostazioni", "VBTouch_Screen", "FormSkIntervento", "Form_DDTFornitori"
        ' Types 10 and 11 both go to ImpostaRighe_RegFattCarico; a number with no Case here, for
        ' example 3 or 13, adds no rows, and the form then shrinks to the bare 50-pixel allowance
        ' from AdattaForm.
        Select Case intIDTipoDOc
          Case 1
            ImpostaRighe_DDT()
          Case 2
            ImpostaRighe_FattureImm_e_Acc()
          Case 7
            ImpostaRighe_FatturaProforma()
          Case 8
            ImpostaRighe_VenditaABanco()
          Case 9
            ImpostaRighe_RicFiscale()
          Case 4
            ImpostaRighe_OrdineAlFornitore()
          Case 5
            ImpostaRighe_OrdineAlCliente()
          Case 6
            ImpostaRighe_PreventivoVendita()
          Case 12
            ImpostaRighe_NotaAccredito()
          Case 14
            ImpostaRighe_DocResoAFornitore()
          Case 16
            ImpostaRighe_SKIntervento()
          Case 10
            ImpostaRighe_RegFattCarico()
          Case 15
            ImpostaRighe_DocCaricoNonFiscale()
          Case 11
            ImpostaRighe_RegFattCarico()
          Case 17
            ImpostaRighe_DDTResoDaCliente()
        End Select
    End Select
    ' Must run after the builder, because it sizes the form from the rows just added.
    AdattaForm()
  End Sub

  ''' <summary>
  ''' The grid has ScrollBars set to None, so every row must fit: the form's height becomes the
  ''' summed row heights plus 50 pixels, and its width is kept. For example, 15 rows of 22 pixels
  ''' give 330 + 50 = 380. Rows added later are not accounted for unless this Public method is
  ''' called again.
  ''' </summary>
  Public Sub AdattaForm()
    Dim intTotAltezzaRighe As Integer
    ' Heights are read row by row, so rows of different heights are still summed correctly.
    For Each dgr As DataGridViewRow In dgElenco.Rows
      intTotAltezzaRighe = intTotAltezzaRighe + dgr.Height
    Next

    Dim w As Integer = Me.Width
    Dim h As Integer = Me.Height
    Me.Size = New Size(w, intTotAltezzaRighe + 50)
  End Sub
  ''' <summary>
  ''' Lists the counter-sale columns, each tick coming from _MostraColInVBanco for its key. Fifteen
  ''' rows are always added, and the checks at the end can add a commission row, a sizes-and-colours
  ''' row and four lot rows, for at most 21. The literal index 0 on the first row assumes the grid
  ''' is empty when this runs.
  ''' </summary>
  Public Sub ImpostaRighe_VenditaABanco()
    ' ConteggioRighe always equals the index of the row the next Rows.Add creates, so each block
    ' adds a row, fills it at that index, then increments. Dropping an increment would make the
    ' next block overwrite the previous row and leave an empty one at the end.
    Dim ConteggioRighe As Integer = 0
    dgElenco.Rows.Add()
    dgElenco.Item("col_NomeColonna", 0).Value = "Codice Art."
    ' This builder uses its own lookup, _MostraColInVBanco, which takes only the key; the other
    ' builders call _MostraColonna with a context as well.
    dgElenco.Item("col_Abilita", 0).Value = _MostraColInVBanco("vis_CodArticolo")
    ConteggioRighe += 1
    dgElenco.Rows.Add()
    dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "Categoria"
    dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColInVBanco("vis_categoria")
    ConteggioRighe += 1
    dgElenco.Rows.Add()
    dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "Aliq. IVA"
    dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColInVBanco("vis_AliquotaIVA")
    ConteggioRighe += 1
    dgElenco.Rows.Add()
    dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "Listino"
    dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColInVBanco("vis_ModListino")
    ConteggioRighe += 1
    dgElenco.Rows.Add()
    dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "% Sconto 1"
    dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColInVBanco("vis_Sconto1")
    ConteggioRighe += 1
    dgElenco.Rows.Add()
    dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "% Sconto 2"
    dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColInVBanco("vis_Sconto2")
    ConteggioRighe += 1
    dgElenco.Rows.Add()
    dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "% Sconto 3"
    dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColInVBanco("vis_Sconto3")
    ConteggioRighe += 1
    dgElenco.Rows.Add()
    dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "Tot. Imponibile"
    dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColInVBanco("vis_TotaleImponibile")
    ConteggioRighe += 1
    dgElenco.Rows.Add()
    dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "Tot. Imposta"
    dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColInVBanco("vis_TotaleImposta")
    ConteggioRighe += 1
    dgElenco.Rows.Add()
    dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "Prezzo Acquisto"
    dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColInVBanco("vis_prezzoAcquisto")
    ConteggioRighe += 1
    dgElenco.Rows.Add()
    dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "Magazzino"
    dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColInVBanco("vis_Magazzino")
    ConteggioRighe += 1

    dgElenco.Rows.Add()
    dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "Movimenta Magazzino"
    dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColInVBanco("vis_ScaricaMagazzino")
    ConteggioRighe += 1

    dgElenco.Rows.Add()
    dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "Giacenza"
    dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColInVBanco("vis_Giacenza")
    ConteggioRighe += 1

    dgElenco.Rows.Add()
    dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "Importo"
    dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColInVBanco("vis_Importo")
    ConteggioRighe += 1
    dgElenco.Rows.Add()
    dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "Ubicazione Mag."
    dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColInVBanco("vis_colUbicazioneMag")
    ConteggioRighe += 1
    ' Everything below appears only when DisabilitaPerSmart returns False; the sizes-and-colours
    ' and lot checks are nested inside, so they are never consulted otherwise.
    If DisabilitaPerSmart() = False Then
      dgElenco.Rows.Add()
      dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "% Provvig."
      dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColInVBanco("vis_Provv")
      ConteggioRighe += 1
      ' ModuloTaglieEColori is compared with exactly 1, so any other value, including 0, hides the
      ' sizes-and-colours row.
      If ModuloTaglieEColori = 1 Then
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "Taglie e Colori"
        dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColInVBanco("vis_TagliaColore")
        ConteggioRighe += 1
      End If
      ' The lot block adds four rows together, including the supplier reference row, which the
      ' type 15 builder does not list.
      If _GestLottiSeriali() = True Then
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "Seriale\Lotto"
        dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColInVBanco("vis_SerialeLotto")
        ConteggioRighe += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "Data Scadenza Lotto"
        dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColInVBanco("vis_DataScadLotto")
        ConteggioRighe += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "Data Produzione Lotto"
        dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColInVBanco("vis_DataProdLotto")
        ConteggioRighe += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "Rif. Fornitore Lotti\Seriali"
        dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColInVBanco("vis_NomeFornitoreRif")
        ConteggioRighe += 1
      End If
    End If
  End Sub
  ''' <summary>
  ''' Lists the article picker columns, each tick read by _MostraColonna with the context
  ''' "selezionaArt". The key strings are passed verbatim and differ between builders
  ''' (vis_CodiceArticolo here, vis_CodArticolo elsewhere), so each must be kept exactly as written.
  ''' </summary>
  Public Sub ImpostaRighe_selezionaArtPerDoc()
    Dim ConteggioRighe As Integer = 0
    dgElenco.Rows.Add()
    dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "Codice Art."
    dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColonna("vis_CodiceArticolo", "selezionaArt")
    ConteggioRighe += 1
    dgElenco.Rows.Add()
    dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "Codice Art. Sostituito"
    dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColonna("vis_CodiceArtSostituito", "selezionaArt")
    ConteggioRighe += 1
    dgElenco.Rows.Add()
    dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "Codice Multiplo"
    dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColonna("vis_CodiceMultiplo", "selezionaArt")
    ConteggioRighe += 1
    dgElenco.Rows.Add()
    dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "Barcode"
    dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColonna("vis_barcode", "selezionaArt")
    ConteggioRighe += 1

    dgElenco.Rows.Add()
    dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "Unità di Misura"
    dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColonna("vis_UM", "selezionaArt")
    ConteggioRighe += 1

    dgElenco.Rows.Add()
    dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "Prz. Costruttore"
    dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColonna("vis_PrezzoFornitore", "selezionaArt")
    ConteggioRighe += 1

    dgElenco.Rows.Add()
    dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "Prz. Costruttore Ivato"
    dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColonna("vis_PrezzoFornitoreIvato", "selezionaArt")
    ConteggioRighe += 1

    ' The two list price rows are skipped for document types 4, 10, 11 and 14, giving 16 rows
    ' instead of 18; if the caller never set intIDTipoDOc, it keeps its default 0 and both rows
    ' are shown.
    If intIDTipoDOc <> 4 AndAlso intIDTipoDOc <> 10 AndAlso intIDTipoDOc <> 11 AndAlso intIDTipoDOc <> 14 Then
      dgElenco.Rows.Add()
      dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "Prz. Listino"
      dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColonna("vis_PrezzoListino", "selezionaArt")
      ConteggioRighe += 1

      dgElenco.Rows.Add()
      dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "Prz. Listino Ivato"
      dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColonna("vis_PrezzoListinoIvato", "selezionaArt")
      ConteggioRighe += 1
    End If
    dgElenco.Rows.Add()
    dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "%Sc.1 Forn"
    dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColonna("vis_col_ScForn1", "selezionaArt")
    ConteggioRighe += 1

    dgElenco.Rows.Add()
    dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "%Sc.2 Forn"
    dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColonna("vis_col_ScForn2", "selezionaArt")
    ConteggioRighe += 1

    dgElenco.Rows.Add()
    dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "%Sc.3 Forn"
    dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColonna("vis_col_ScForn3", "selezionaArt")
    ConteggioRighe += 1

    dgElenco.Rows.Add()
    dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "Prz.Acq.Scontato"
    dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColonna("vis_col_PrzAcqScontato", "selezionaArt")
    ConteggioRighe += 1

    dgElenco.Rows.Add()
    dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "Prz.Acq.Scontato Ivato"
    dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColonna("vis_col_PrzAcqScontatoIvato", "selezionaArt")
    ConteggioRighe += 1

    dgElenco.Rows.Add()
    dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "Costo Medio"
    dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColonna("vis_CostoMedio", "selezionaArt")
    ConteggioRighe += 1

    dgElenco.Rows.Add()
    dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "Qtà Minima"
    dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColonna("vis_qtaminima", "selezionaArt")
    ConteggioRighe += 1

    dgElenco.Rows.Add()
    dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "Qtà Disponibile"
    dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColonna("vis_QtàDisponibile", "selezionaArt")
    ConteggioRighe += 1

    dgElenco.Rows.Add()
    dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "Ultimo Fornitore"
    dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColonna("vis_UltimoFornitore", "selezionaArt")
    ConteggioRighe += 1
  End Sub
  ''' <summary>
  ''' Lists the columns for document type 15, passing "15" as the context to _MostraColonna so the
  ''' ticks are read for that type. It adds 12 fixed rows, one more when cost centres are enabled,
  ''' and up to four more for sizes, colours and lots, so between 12 and 17 rows.
  ''' </summary>
  Public Sub ImpostaRighe_DocCaricoNonFiscale()
    Dim ConteggioRighe As Integer = 0
    dgElenco.Rows.Add()
    dgElenco.Item("col_NomeColonna", 0).Value = "Codice Art."
    dgElenco.Item("col_Abilita", 0).Value = _MostraColonna("vis_CodArticolo", "15")
    ConteggioRighe += 1
    dgElenco.Rows.Add()
    dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "Categoria"
    dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColonna("vis_categoria", "15")
    ConteggioRighe += 1
    dgElenco.Rows.Add()
    dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "Aliq. IVA"
    dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColonna("vis_AliquotaIVA", "15")
    ConteggioRighe += 1
    dgElenco.Rows.Add()
    dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "% Sconto 1"
    dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColonna("vis_Sconto1", "15")
    ConteggioRighe += 1
    dgElenco.Rows.Add()
    dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "% Sconto 2"
    dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColonna("vis_Sconto2", "15")
    ConteggioRighe += 1
    dgElenco.Rows.Add()
    dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "% Sconto 3"
    dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColonna("vis_Sconto3", "15")
    ConteggioRighe += 1
    ' Reads the CentriDiCosto flag from TAB_PARAMETRI on every load; only a True result adds the
    ' cost centre row. That row moves every later row down by one index, and ConteggioRighe
    ' absorbs the shift.
    If cl.sqlScalar_bit("SELECT CentriDiCosto FROM TAB_PARAMETRI") = True Then
      dgElenco.Rows.Add()
      dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "CentroDiCosto"
      dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColonna("vis_CentroDiCosto", "15")
      ConteggioRighe += 1
    End If

    dgElenco.Rows.Add()
    dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "Tot. Imponibile"
    dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColonna("vis_TotaleImponibile", "15")
    ConteggioRighe += 1
    dgElenco.Rows.Add()
    dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "Tot. Imposta"
    dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColonna("vis_TotaleImposta", "15")
    ConteggioRighe += 1
    dgElenco.Rows.Add()
    dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "Magazzino"
    dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColonna("vis_Magazzino", "15")
    ConteggioRighe += 1
    dgElenco.Rows.Add()
    dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "Movimenta Magazzino"
    dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColonna("vis_ScaricaMagazzino", "15")
    ConteggioRighe += 1
    dgElenco.Rows.Add()
    dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "Giacenza"
    dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColonna("vis_Giacenza", "15")
    ConteggioRighe += 1
    dgElenco.Rows.Add()
    dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "Ubicazione Mag."
    dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColonna("vis_colUbicazioneMag", "15")
    ConteggioRighe += 1
    ' Same gating as in the counter-sale builder, but with no commission row and with three lot
    ' rows instead of four.
    If DisabilitaPerSmart() = False Then
      If ModuloTaglieEColori = 1 Then
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "Taglie e Colori"
        dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColonna("vis_TagliaColore", "15")
        ConteggioRighe += 1
      End If
      If _GestLottiSeriali() = True Then
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "Seriale\Lotto"
        dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColonna("vis_SerialeLotto", "15")
        ConteggioRighe += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "Data Scadenza Lotto"
        dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColonna("vis_DataScadLotto", "15")
        ConteggioRighe += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", ConteggioRighe).Value = "Data Produzione Lotto"
        dgElenco.Item("col_Abilita", ConteggioRighe).Value = _MostraColonna("vis_DataProdLotto", "15")
        ConteggioRighe += 1
      End If
    End If

  End Sub

End Class
