<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ElencoEticPerStampa
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ElencoEticPerStampa))
        Me.dgArtPerEtichetta = New System.Windows.Forms.DataGridView()
        Me.col_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_IDArticolo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colStampa = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.col_Elimina = New System.Windows.Forms.DataGridViewImageColumn()
        Me.col_NEtichette = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_CodArt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Descrizione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_barcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_prezzo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTaglia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colColore = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colIDTaglia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colIDColore = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        CType(Me.dgArtPerEtichetta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgArtPerEtichetta
        '
        Me.dgArtPerEtichetta.AllowUserToAddRows = False
        Me.dgArtPerEtichetta.AllowUserToDeleteRows = False
        Me.dgArtPerEtichetta.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgArtPerEtichetta.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgArtPerEtichetta.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_ID, Me.col_IDArticolo, Me.colStampa, Me.col_Elimina, Me.col_NEtichette, Me.col_CodArt, Me.col_Descrizione, Me.col_barcode, Me.col_prezzo, Me.colTaglia, Me.colColore, Me.colIDTaglia, Me.colIDColore})
        Me.dgArtPerEtichetta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgArtPerEtichetta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgArtPerEtichetta.GridColor = System.Drawing.Color.Gainsboro
        Me.dgArtPerEtichetta.Location = New System.Drawing.Point(0, 0)
        Me.dgArtPerEtichetta.MultiSelect = False
        Me.dgArtPerEtichetta.Name = "dgArtPerEtichetta"
        Me.dgArtPerEtichetta.RowHeadersWidth = 20
        Me.dgArtPerEtichetta.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.dgArtPerEtichetta.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Blue
        Me.dgArtPerEtichetta.Size = New System.Drawing.Size(831, 464)
        Me.dgArtPerEtichetta.TabIndex = 1
        '
        'col_ID
        '
        Me.col_ID.DataPropertyName = "ID"
        Me.col_ID.HeaderText = "ID"
        Me.col_ID.Name = "col_ID"
        Me.col_ID.ReadOnly = True
        Me.col_ID.Visible = False
        Me.col_ID.Width = 40
        '
        'col_IDArticolo
        '
        Me.col_IDArticolo.DataPropertyName = "IDArticolo"
        Me.col_IDArticolo.HeaderText = "IDArticolo"
        Me.col_IDArticolo.Name = "col_IDArticolo"
        Me.col_IDArticolo.ReadOnly = True
        Me.col_IDArticolo.Visible = False
        Me.col_IDArticolo.Width = 70
        '
        'colStampa
        '
        Me.colStampa.DataPropertyName = "SelezionatoPerStampa"
        Me.colStampa.FalseValue = ""
        Me.colStampa.HeaderText = "Stampa"
        Me.colStampa.MinimumWidth = 50
        Me.colStampa.Name = "colStampa"
        Me.colStampa.ReadOnly = True
        Me.colStampa.TrueValue = ""
        Me.colStampa.Width = 50
        '
        'col_Elimina
        '
        Me.col_Elimina.HeaderText = "Elimina"
        Me.col_Elimina.Image = My.Resources.Resources.img_del_in_dg
        Me.col_Elimina.MinimumWidth = 50
        Me.col_Elimina.Name = "col_Elimina"
        Me.col_Elimina.ReadOnly = True
        Me.col_Elimina.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.col_Elimina.ToolTipText = "Elimina"
        Me.col_Elimina.Visible = False
        Me.col_Elimina.Width = 50
        '
        'col_NEtichette
        '
        Me.col_NEtichette.DataPropertyName = "nEticDaStampare"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomCenter
        Me.col_NEtichette.DefaultCellStyle = DataGridViewCellStyle4
        Me.col_NEtichette.HeaderText = "Numero Etichette"
        Me.col_NEtichette.MinimumWidth = 60
        Me.col_NEtichette.Name = "col_NEtichette"
        Me.col_NEtichette.Width = 60
        '
        'col_CodArt
        '
        Me.col_CodArt.DataPropertyName = "CodiceArticolo"
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.col_CodArt.DefaultCellStyle = DataGridViewCellStyle1
        Me.col_CodArt.HeaderText = "Cod.Art."
        Me.col_CodArt.Name = "col_CodArt"
        Me.col_CodArt.ReadOnly = True
        '
        'col_Descrizione
        '
        Me.col_Descrizione.DataPropertyName = "Descrizione"
        Me.col_Descrizione.HeaderText = "Descrizione"
        Me.col_Descrizione.Name = "col_Descrizione"
        Me.col_Descrizione.Width = 200
        '
        'col_barcode
        '
        Me.col_barcode.DataPropertyName = "Barcode"
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.col_barcode.DefaultCellStyle = DataGridViewCellStyle2
        Me.col_barcode.HeaderText = "barcode"
        Me.col_barcode.Name = "col_barcode"
        Me.col_barcode.ReadOnly = True
        '
        'col_prezzo
        '
        Me.col_prezzo.DataPropertyName = "PrezzoUnitario"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = "0"
        Me.col_prezzo.DefaultCellStyle = DataGridViewCellStyle3
        Me.col_prezzo.HeaderText = "Prezzo Listino Ivato"
        Me.col_prezzo.Name = "col_prezzo"
        '
        'colTaglia
        '
        Me.colTaglia.DataPropertyName = "Taglia"
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.ControlLight
        Me.colTaglia.DefaultCellStyle = DataGridViewCellStyle5
        Me.colTaglia.HeaderText = "Taglia"
        Me.colTaglia.Name = "colTaglia"
        Me.colTaglia.ReadOnly = True
        Me.colTaglia.Width = 60
        '
        'colColore
        '
        Me.colColore.DataPropertyName = "Colore"
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.ControlLight
        Me.colColore.DefaultCellStyle = DataGridViewCellStyle6
        Me.colColore.HeaderText = "Colore"
        Me.colColore.Name = "colColore"
        Me.colColore.ReadOnly = True
        '
        'colIDTaglia
        '
        Me.colIDTaglia.DataPropertyName = "IDTaglia"
        Me.colIDTaglia.HeaderText = "IDTaglia"
        Me.colIDTaglia.Name = "colIDTaglia"
        Me.colIDTaglia.Visible = False
        '
        'colIDColore
        '
        Me.colIDColore.DataPropertyName = "IDColore"
        Me.colIDColore.HeaderText = "IDColore"
        Me.colIDColore.Name = "colIDColore"
        Me.colIDColore.Visible = False
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.HeaderText = "Elimina"
        Me.DataGridViewImageColumn1.Image = My.Resources.Resources.img_del_in_dg
        Me.DataGridViewImageColumn1.MinimumWidth = 50
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.ReadOnly = True
        Me.DataGridViewImageColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewImageColumn1.ToolTipText = "Elimina"
        Me.DataGridViewImageColumn1.Visible = False
        Me.DataGridViewImageColumn1.Width = 50
        '
        'ElencoEticPerStampa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(831, 464)
        Me.Controls.Add(Me.dgArtPerEtichetta)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ElencoEticPerStampa"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Elenco Etichette per stampa"
        CType(Me.dgArtPerEtichetta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgArtPerEtichetta As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewImageColumn1 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents col_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_IDArticolo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colStampa As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents col_Elimina As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents col_NEtichette As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_CodArt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Descrizione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_barcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_prezzo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTaglia As DataGridViewTextBoxColumn
    Friend WithEvents colColore As DataGridViewTextBoxColumn
    Friend WithEvents colIDTaglia As DataGridViewTextBoxColumn
    Friend WithEvents colIDColore As DataGridViewTextBoxColumn
End Class
