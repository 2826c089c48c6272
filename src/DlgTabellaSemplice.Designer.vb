<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DlgTabellaSemplice
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgGrid = New System.Windows.Forms.DataGridView()
        Me.tlpCampi = New System.Windows.Forms.TableLayoutPanel()
        Me.lblDescrizione = New System.Windows.Forms.Label()
        Me.txtDescrizione = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.panAggInDoc = New System.Windows.Forms.Panel()
        Me.flpPulsanti = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnNuovo = New System.Windows.Forms.Button()
        Me.btnInsert = New System.Windows.Forms.Button()
        Me.btnDel = New System.Windows.Forms.Button()
        Me.btnEsci = New System.Windows.Forms.Button()
        CType(Me.dgGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpCampi.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.panAggInDoc.SuspendLayout()
        Me.flpPulsanti.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgGrid
        '
        Me.dgGrid.AllowUserToAddRows = False
        Me.dgGrid.AllowUserToDeleteRows = False
        Me.dgGrid.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgGrid.GridColor = System.Drawing.Color.LightSteelBlue
        Me.dgGrid.MultiSelect = False
        Me.dgGrid.Name = "dgGrid"
        Me.dgGrid.ReadOnly = True
        Me.dgGrid.RowHeadersVisible = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.PaleTurquoise
        Me.dgGrid.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgGrid.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.dgGrid.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Blue
        Me.dgGrid.RowTemplate.Height = 18
        Me.dgGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgGrid.TabIndex = 0
        '
        'tlpCampi
        '
        Me.tlpCampi.AutoSize = True
        Me.tlpCampi.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tlpCampi.ColumnCount = 2
        Me.tlpCampi.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.AutoSize))
        Me.tlpCampi.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpCampi.Controls.Add(Me.lblDescrizione, 0, 0)
        Me.tlpCampi.Controls.Add(Me.txtDescrizione, 1, 0)
        Me.tlpCampi.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tlpCampi.Name = "tlpCampi"
        Me.tlpCampi.Padding = New System.Windows.Forms.Padding(2)
        Me.tlpCampi.RowCount = 1
        Me.tlpCampi.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.AutoSize))
        Me.tlpCampi.TabIndex = 1
        '
        'lblDescrizione
        '
        Me.lblDescrizione.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblDescrizione.AutoSize = True
        Me.lblDescrizione.Name = "lblDescrizione"
        Me.lblDescrizione.Text = "Descrizione"
        '
        'txtDescrizione
        '
        Me.txtDescrizione.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescrizione.Name = "txtDescrizione"
        Me.txtDescrizione.TabIndex = 2
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel2.Controls.Add(Me.flpPulsanti)
        Me.Panel2.Controls.Add(Me.panAggInDoc)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(520, 41)
        Me.Panel2.TabIndex = 3
        '
        'panAggInDoc
        '
        Me.panAggInDoc.Controls.Add(Me.btnOK)
        Me.panAggInDoc.Dock = System.Windows.Forms.DockStyle.Left
        Me.panAggInDoc.Name = "panAggInDoc"
        Me.panAggInDoc.Size = New System.Drawing.Size(120, 41)
        '
        'flpPulsanti
        '
        Me.flpPulsanti.Controls.Add(Me.btnEsci)
        Me.flpPulsanti.Controls.Add(Me.btnDel)
        Me.flpPulsanti.Controls.Add(Me.btnInsert)
        Me.flpPulsanti.Controls.Add(Me.btnNuovo)
        Me.flpPulsanti.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpPulsanti.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.flpPulsanti.Name = "flpPulsanti"
        Me.flpPulsanti.Padding = New System.Windows.Forms.Padding(0, 2, 2, 0)
        Me.flpPulsanti.WrapContents = False
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.GhostWhite
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOK.Image = My.Resources.Resources.w10_checkmark_22px
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.Location = New System.Drawing.Point(4, 5)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(110, 30)
        Me.btnOK.TabIndex = 7
        Me.btnOK.Text = "Scegli"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'btnNuovo
        '
        Me.btnNuovo.BackColor = System.Drawing.Color.GhostWhite
        Me.btnNuovo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNuovo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNuovo.Image = My.Resources.Resources.w10_add_22px
        Me.btnNuovo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.Size = New System.Drawing.Size(81, 30)
        Me.btnNuovo.TabIndex = 8
        Me.btnNuovo.Text = "Nuovo"
        Me.btnNuovo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNuovo.UseVisualStyleBackColor = False
        '
        'btnInsert
        '
        Me.btnInsert.BackColor = System.Drawing.Color.GhostWhite
        Me.btnInsert.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInsert.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInsert.Image = My.Resources.Resources.w10_save_22px
        Me.btnInsert.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInsert.Name = "btnInsert"
        Me.btnInsert.Size = New System.Drawing.Size(81, 30)
        Me.btnInsert.TabIndex = 2
        Me.btnInsert.Text = "Salva"
        Me.btnInsert.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnInsert.UseVisualStyleBackColor = False
        '
        'btnDel
        '
        Me.btnDel.BackColor = System.Drawing.Color.GhostWhite
        Me.btnDel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDel.Image = My.Resources.Resources.w10_trash_22px
        Me.btnDel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(81, 30)
        Me.btnDel.TabIndex = 3
        Me.btnDel.Text = "Elimina"
        Me.btnDel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDel.UseVisualStyleBackColor = False
        '
        'btnEsci
        '
        Me.btnEsci.BackColor = System.Drawing.Color.GhostWhite
        Me.btnEsci.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEsci.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEsci.Image = My.Resources.Resources.w10_exit_22px
        Me.btnEsci.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(81, 30)
        Me.btnEsci.TabIndex = 1
        Me.btnEsci.Text = "Esci"
        Me.btnEsci.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEsci.UseVisualStyleBackColor = False
        '
        'DlgTabellaSemplice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(520, 441)
        Me.Controls.Add(Me.dgGrid)
        Me.Controls.Add(Me.tlpCampi)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DlgTabellaSemplice"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.dgGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpCampi.ResumeLayout(False)
        Me.tlpCampi.PerformLayout()
        Me.panAggInDoc.ResumeLayout(False)
        Me.flpPulsanti.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents dgGrid As DataGridView
    Friend WithEvents tlpCampi As TableLayoutPanel
    Friend WithEvents lblDescrizione As Label
    Friend WithEvents txtDescrizione As TextBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents panAggInDoc As Panel
    Friend WithEvents flpPulsanti As FlowLayoutPanel
    Friend WithEvents btnOK As Button
    Friend WithEvents btnNuovo As Button
    Friend WithEvents btnInsert As Button
    Friend WithEvents btnDel As Button
    Friend WithEvents btnEsci As Button
End Class
