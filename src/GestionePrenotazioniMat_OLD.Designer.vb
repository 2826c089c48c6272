<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class GestionePrenotazioniMat_OLD
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
    End Sub

    'filtro (WHERE ...) aggiunto alla query dei documenti; vuoto = tutti
    Private qLocalString_F10 As String = ""

    Friend WithEvents DG_Anagrafica1 As System.Windows.Forms.DataGridView
    Friend WithEvents colIDDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colProgressivo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNumeroDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAnnoDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDescrizione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDati As System.Windows.Forms.DataGridViewTextBoxColumn

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.DG_Anagrafica1 = New System.Windows.Forms.DataGridView()
        Me.colIDDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colProgressivo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNumeroDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAnnoDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDescrizione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDati = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DG_Anagrafica1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DG_Anagrafica1
        '
        Me.DG_Anagrafica1.AllowUserToAddRows = False
        Me.DG_Anagrafica1.AllowUserToDeleteRows = False
        Me.DG_Anagrafica1.BackgroundColor = System.Drawing.Color.White
        Me.DG_Anagrafica1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG_Anagrafica1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colIDDoc, Me.colProgressivo, Me.colNumeroDoc, Me.colAnnoDoc, Me.colDescrizione, Me.colDati})
        Me.DG_Anagrafica1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DG_Anagrafica1.Location = New System.Drawing.Point(0, 0)
        Me.DG_Anagrafica1.MultiSelect = False
        Me.DG_Anagrafica1.Name = "DG_Anagrafica1"
        Me.DG_Anagrafica1.ReadOnly = True
        Me.DG_Anagrafica1.RowHeadersVisible = False
        Me.DG_Anagrafica1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DG_Anagrafica1.Size = New System.Drawing.Size(624, 441)
        Me.DG_Anagrafica1.TabIndex = 0
        '
        'colIDDoc
        '
        Me.colIDDoc.DataPropertyName = "IDDOC"
        Me.colIDDoc.HeaderText = "IDDOC"
        Me.colIDDoc.Name = "colIDDoc"
        Me.colIDDoc.ReadOnly = True
        '
        'colProgressivo
        '
        Me.colProgressivo.DataPropertyName = "ID_PROGRESSIVO"
        Me.colProgressivo.HeaderText = "Progr."
        Me.colProgressivo.Name = "colProgressivo"
        Me.colProgressivo.ReadOnly = True
        '
        'colNumeroDoc
        '
        Me.colNumeroDoc.DataPropertyName = "NumeroDoc"
        Me.colNumeroDoc.HeaderText = "Nr. Doc."
        Me.colNumeroDoc.Name = "colNumeroDoc"
        Me.colNumeroDoc.ReadOnly = True
        '
        'colAnnoDoc
        '
        Me.colAnnoDoc.DataPropertyName = "AnnoDoc"
        Me.colAnnoDoc.HeaderText = "AnnoDoc"
        Me.colAnnoDoc.Name = "colAnnoDoc"
        Me.colAnnoDoc.ReadOnly = True
        '
        'colDescrizione
        '
        Me.colDescrizione.DataPropertyName = "dataDOC"
        Me.colDescrizione.HeaderText = "Descrizione"
        Me.colDescrizione.Name = "colDescrizione"
        Me.colDescrizione.ReadOnly = True
        '
        'colDati
        '
        Me.colDati.HeaderText = "Dati"
        Me.colDati.Name = "colDati"
        Me.colDati.ReadOnly = True
        '
        'GestionePrenotazioniMat_OLD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(624, 441)
        Me.Controls.Add(Me.DG_Anagrafica1)
        Me.Name = "GestionePrenotazioniMat_OLD"
        Me.Text = "Gestione prenotazioni materiale"
        CType(Me.DG_Anagrafica1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
