<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSelezionaArchiviDB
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
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dgArchivi = New System.Windows.Forms.DataGridView()
        Me.IDAzienda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Denominazione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NomeArchivio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PathDB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblArchivioCorrente = New System.Windows.Forms.Label()
        Me.btnApri = New System.Windows.Forms.Button()
        Me.btn_OK = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.dgArchivi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(460, 13)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Scegliere l'archivio (azienda) su cui lavorare:"
        '
        'dgArchivi
        '
        Me.dgArchivi.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDAzienda, Me.Denominazione, Me.NomeArchivio, Me.PathDB})
        Me.dgArchivi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgArchivi.AllowUserToAddRows = False
        Me.dgArchivi.AllowUserToDeleteRows = False
        Me.dgArchivi.ReadOnly = True
        Me.dgArchivi.MultiSelect = False
        Me.dgArchivi.RowHeadersVisible = False
        Me.dgArchivi.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgArchivi.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgArchivi.AutoGenerateColumns = False
        Me.dgArchivi.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgArchivi.Location = New System.Drawing.Point(12, 28)
        Me.dgArchivi.Name = "dgArchivi"
        Me.dgArchivi.Size = New System.Drawing.Size(460, 260)
        Me.dgArchivi.TabIndex = 17
        '
        'IDAzienda
        '
        Me.IDAzienda.DataPropertyName = "IDAzienda"
        Me.IDAzienda.HeaderText = "ID"
        Me.IDAzienda.Name = "IDAzienda"
        Me.IDAzienda.ReadOnly = True
        Me.IDAzienda.Visible = False
        '
        'Denominazione
        '
        Me.Denominazione.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Denominazione.DataPropertyName = "Denominazione"
        Me.Denominazione.HeaderText = "Azienda"
        Me.Denominazione.Name = "Denominazione"
        Me.Denominazione.ReadOnly = True
        '
        'NomeArchivio
        '
        Me.NomeArchivio.DataPropertyName = "NomeArchivio"
        Me.NomeArchivio.HeaderText = "Archivio"
        Me.NomeArchivio.Name = "NomeArchivio"
        Me.NomeArchivio.ReadOnly = True
        Me.NomeArchivio.Width = 150
        '
        'PathDB
        '
        Me.PathDB.DataPropertyName = "PathDB"
        Me.PathDB.HeaderText = "PathDB"
        Me.PathDB.Name = "PathDB"
        Me.PathDB.ReadOnly = True
        Me.PathDB.Visible = False
        '
        'lblArchivioCorrente
        '
        Me.lblArchivioCorrente.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblArchivioCorrente.Location = New System.Drawing.Point(12, 296)
        Me.lblArchivioCorrente.Name = "lblArchivioCorrente"
        Me.lblArchivioCorrente.Size = New System.Drawing.Size(300, 13)
        Me.lblArchivioCorrente.TabIndex = 18
        Me.lblArchivioCorrente.Text = ""
        '
        'btnApri
        '
        Me.btnApri.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnApri.Location = New System.Drawing.Point(12, 318)
        Me.btnApri.Name = "btnApri"
        Me.btnApri.Size = New System.Drawing.Size(110, 40)
        Me.btnApri.TabIndex = 19
        Me.btnApri.Text = "Apri archivio"
        Me.btnApri.UseVisualStyleBackColor = True
        '
        'btn_OK
        '
        Me.btn_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_OK.Location = New System.Drawing.Point(362, 318)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(110, 40)
        Me.btn_OK.TabIndex = 20
        Me.btn_OK.Text = "Chiudi"
        Me.btn_OK.UseVisualStyleBackColor = True
        '
        'FrmSelezionaArchiviDB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(484, 370)
        Me.Controls.Add(Me.btn_OK)
        Me.Controls.Add(Me.btnApri)
        Me.Controls.Add(Me.lblArchivioCorrente)
        Me.Controls.Add(Me.dgArchivi)
        Me.Controls.Add(Me.Label1)
        Me.MinimizeBox = False
        Me.AcceptButton = Me.btnApri
        Me.Name = "FrmSelezionaArchiviDB"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Seleziona archivio"
        CType(Me.dgArchivi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dgArchivi As System.Windows.Forms.DataGridView
    Friend WithEvents IDAzienda As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Denominazione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NomeArchivio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PathDB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblArchivioCorrente As System.Windows.Forms.Label
    Friend WithEvents btnApri As System.Windows.Forms.Button
    Friend WithEvents btn_OK As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
