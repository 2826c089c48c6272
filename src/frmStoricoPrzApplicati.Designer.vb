<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmStoricoPrzApplicati
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStoricoPrzApplicati))
        Me.dgStorico = New System.Windows.Forms.DataGridView()
        Me.IDCodiceIva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDArticolo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataOperazione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_PrezzoUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_PrzUnitarioIvato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Sconto1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Sconto2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Sconto3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_PrzVenditaScontato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_PrzScontatoivato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_AliqIva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.opzUltimi3 = New System.Windows.Forms.RadioButton()
        Me.opzUltimi10 = New System.Windows.Forms.RadioButton()
        Me.opzUltimi5 = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.opzImportiIvati = New System.Windows.Forms.RadioButton()
        Me.opzPrzIvaEsclusa = New System.Windows.Forms.RadioButton()
        CType(Me.dgStorico, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgStorico
        '
        Me.dgStorico.AllowUserToAddRows = False
        Me.dgStorico.AllowUserToDeleteRows = False
        Me.dgStorico.AllowUserToResizeColumns = False
        Me.dgStorico.AllowUserToResizeRows = False
        Me.dgStorico.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgStorico.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgStorico.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgStorico.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDCodiceIva, Me.IDArticolo, Me.DataOperazione, Me.col_PrezzoUnitario, Me.col_PrzUnitarioIvato, Me.col_Sconto1, Me.col_Sconto2, Me.col_Sconto3, Me.col_PrzVenditaScontato, Me.col_PrzScontatoivato, Me.col_AliqIva})
        Me.dgStorico.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgStorico.Location = New System.Drawing.Point(0, 47)
        Me.dgStorico.MultiSelect = False
        Me.dgStorico.Name = "dgStorico"
        Me.dgStorico.ReadOnly = True
        Me.dgStorico.RowHeadersVisible = False
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Blue
        Me.dgStorico.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.dgStorico.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgStorico.Size = New System.Drawing.Size(603, 146)
        Me.dgStorico.TabIndex = 0
        '
        'IDCodiceIva
        '
        Me.IDCodiceIva.DataPropertyName = "IDMovArticoli"
        Me.IDCodiceIva.HeaderText = "IDMovArticoli"
        Me.IDCodiceIva.Name = "IDCodiceIva"
        Me.IDCodiceIva.ReadOnly = True
        Me.IDCodiceIva.Visible = False
        Me.IDCodiceIva.Width = 76
        '
        'IDArticolo
        '
        Me.IDArticolo.DataPropertyName = "IDArticolo"
        Me.IDArticolo.HeaderText = "IDArticolo"
        Me.IDArticolo.Name = "IDArticolo"
        Me.IDArticolo.ReadOnly = True
        Me.IDArticolo.Visible = False
        Me.IDArticolo.Width = 59
        '
        'DataOperazione
        '
        Me.DataOperazione.DataPropertyName = "DataOperazione"
        Me.DataOperazione.HeaderText = "Data Operazione"
        Me.DataOperazione.Name = "DataOperazione"
        Me.DataOperazione.ReadOnly = True
        Me.DataOperazione.Width = 109
        '
        'col_PrezzoUnitario
        '
        Me.col_PrezzoUnitario.DataPropertyName = "PrezzoUnitario"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.col_PrezzoUnitario.DefaultCellStyle = DataGridViewCellStyle1
        Me.col_PrezzoUnitario.HeaderText = "Prz. (Iva escl.)"
        Me.col_PrezzoUnitario.Name = "col_PrezzoUnitario"
        Me.col_PrezzoUnitario.ReadOnly = True
        Me.col_PrezzoUnitario.Width = 120
        '
        'col_PrzUnitarioIvato
        '
        Me.col_PrzUnitarioIvato.DataPropertyName = "PrzUnitarioIvato"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.col_PrzUnitarioIvato.DefaultCellStyle = DataGridViewCellStyle2
        Me.col_PrzUnitarioIvato.HeaderText = "Prz. (Ivato)"
        Me.col_PrzUnitarioIvato.Name = "col_PrzUnitarioIvato"
        Me.col_PrzUnitarioIvato.ReadOnly = True
        Me.col_PrzUnitarioIvato.Visible = False
        Me.col_PrzUnitarioIvato.Width = 120
        '
        'col_Sconto1
        '
        Me.col_Sconto1.DataPropertyName = "Sconto1"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.col_Sconto1.DefaultCellStyle = DataGridViewCellStyle3
        Me.col_Sconto1.HeaderText = "% Sc. 1"
        Me.col_Sconto1.Name = "col_Sconto1"
        Me.col_Sconto1.ReadOnly = True
        Me.col_Sconto1.Width = 60
        '
        'col_Sconto2
        '
        Me.col_Sconto2.DataPropertyName = "Sconto2"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.col_Sconto2.DefaultCellStyle = DataGridViewCellStyle4
        Me.col_Sconto2.HeaderText = "% Sc. 2"
        Me.col_Sconto2.Name = "col_Sconto2"
        Me.col_Sconto2.ReadOnly = True
        Me.col_Sconto2.Width = 60
        '
        'col_Sconto3
        '
        Me.col_Sconto3.DataPropertyName = "Sconto3"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.col_Sconto3.DefaultCellStyle = DataGridViewCellStyle5
        Me.col_Sconto3.HeaderText = "% Sc. 3"
        Me.col_Sconto3.Name = "col_Sconto3"
        Me.col_Sconto3.ReadOnly = True
        Me.col_Sconto3.Width = 60
        '
        'col_PrzVenditaScontato
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.col_PrzVenditaScontato.DefaultCellStyle = DataGridViewCellStyle7
        Me.col_PrzVenditaScontato.HeaderText = "Prz Scontato (iva escl.)"
        Me.col_PrzVenditaScontato.Name = "col_PrzVenditaScontato"
        Me.col_PrzVenditaScontato.ReadOnly = True
        Me.col_PrzVenditaScontato.Width = 125
        '
        'col_PrzScontatoivato
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.col_PrzScontatoivato.DefaultCellStyle = DataGridViewCellStyle8
        Me.col_PrzScontatoivato.HeaderText = "Prz. Scontato (iva incl.)"
        Me.col_PrzScontatoivato.Name = "col_PrzScontatoivato"
        Me.col_PrzScontatoivato.ReadOnly = True
        Me.col_PrzScontatoivato.Visible = False
        Me.col_PrzScontatoivato.Width = 125
        '
        'col_AliqIva
        '
        Me.col_AliqIva.DataPropertyName = "AliqIva"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.NullValue = "0"
        Me.col_AliqIva.DefaultCellStyle = DataGridViewCellStyle9
        Me.col_AliqIva.HeaderText = "% Aliq.Iva"
        Me.col_AliqIva.Name = "col_AliqIva"
        Me.col_AliqIva.ReadOnly = True
        Me.col_AliqIva.Width = 60
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Location = New System.Drawing.Point(0, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(321, 44)
        Me.Panel1.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.opzUltimi3)
        Me.GroupBox1.Controls.Add(Me.opzUltimi10)
        Me.GroupBox1.Controls.Add(Me.opzUltimi5)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(307, 38)
        Me.GroupBox1.TabIndex = 163
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Visualizza"
        '
        'opzUltimi3
        '
        Me.opzUltimi3.AutoSize = True
        Me.opzUltimi3.Checked = True
        Me.opzUltimi3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzUltimi3.Location = New System.Drawing.Point(16, 17)
        Me.opzUltimi3.Name = "opzUltimi3"
        Me.opzUltimi3.Size = New System.Drawing.Size(97, 17)
        Me.opzUltimi3.TabIndex = 162
        Me.opzUltimi3.TabStop = True
        Me.opzUltimi3.Text = "Ultimi 3 prezzi"
        Me.opzUltimi3.UseVisualStyleBackColor = True
        '
        'opzUltimi10
        '
        Me.opzUltimi10.AutoSize = True
        Me.opzUltimi10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzUltimi10.Location = New System.Drawing.Point(217, 17)
        Me.opzUltimi10.Name = "opzUltimi10"
        Me.opzUltimi10.Size = New System.Drawing.Size(70, 17)
        Me.opzUltimi10.TabIndex = 161
        Me.opzUltimi10.Text = "Ultimi 10"
        Me.opzUltimi10.UseVisualStyleBackColor = True
        '
        'opzUltimi5
        '
        Me.opzUltimi5.AutoSize = True
        Me.opzUltimi5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzUltimi5.Location = New System.Drawing.Point(116, 17)
        Me.opzUltimi5.Name = "opzUltimi5"
        Me.opzUltimi5.Size = New System.Drawing.Size(97, 17)
        Me.opzUltimi5.TabIndex = 160
        Me.opzUltimi5.Text = "Ultimi 5 prezzi"
        Me.opzUltimi5.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel2.Controls.Add(Me.opzImportiIvati)
        Me.Panel2.Controls.Add(Me.opzPrzIvaEsclusa)
        Me.Panel2.Location = New System.Drawing.Point(317, 1)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(286, 44)
        Me.Panel2.TabIndex = 2
        '
        'opzImportiIvati
        '
        Me.opzImportiIvati.AutoSize = True
        Me.opzImportiIvati.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzImportiIvati.Location = New System.Drawing.Point(123, 17)
        Me.opzImportiIvati.Name = "opzImportiIvati"
        Me.opzImportiIvati.Size = New System.Drawing.Size(86, 17)
        Me.opzImportiIvati.TabIndex = 1
        Me.opzImportiIvati.Text = "Importi Ivati"
        Me.opzImportiIvati.UseVisualStyleBackColor = True
        '
        'opzPrzIvaEsclusa
        '
        Me.opzPrzIvaEsclusa.AutoSize = True
        Me.opzPrzIvaEsclusa.Checked = True
        Me.opzPrzIvaEsclusa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzPrzIvaEsclusa.Location = New System.Drawing.Point(3, 17)
        Me.opzPrzIvaEsclusa.Name = "opzPrzIvaEsclusa"
        Me.opzPrzIvaEsclusa.Size = New System.Drawing.Size(119, 17)
        Me.opzPrzIvaEsclusa.TabIndex = 0
        Me.opzPrzIvaEsclusa.TabStop = True
        Me.opzPrzIvaEsclusa.Text = "Importi Iva Esclusa"
        Me.opzPrzIvaEsclusa.UseVisualStyleBackColor = True
        '
        'frmStoricoPrzApplicati
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(604, 193)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.dgStorico)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmStoricoPrzApplicati"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Storico Prezzi Vendita (doppio click per inserire)"
        CType(Me.dgStorico, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents dgStorico As DataGridView
    Friend WithEvents Panel1 As Panel
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents opzUltimi3 As RadioButton
    Friend WithEvents opzUltimi10 As RadioButton
    Friend WithEvents opzUltimi5 As RadioButton
    Friend WithEvents Panel2 As Panel
    Friend WithEvents opzImportiIvati As RadioButton
    Friend WithEvents opzPrzIvaEsclusa As RadioButton
    Friend WithEvents IDCodiceIva As DataGridViewTextBoxColumn
    Friend WithEvents IDArticolo As DataGridViewTextBoxColumn
    Friend WithEvents DataOperazione As DataGridViewTextBoxColumn
    Friend WithEvents col_PrezzoUnitario As DataGridViewTextBoxColumn
    Friend WithEvents col_PrzUnitarioIvato As DataGridViewTextBoxColumn
    Friend WithEvents col_Sconto1 As DataGridViewTextBoxColumn
    Friend WithEvents col_Sconto2 As DataGridViewTextBoxColumn
    Friend WithEvents col_Sconto3 As DataGridViewTextBoxColumn
    Friend WithEvents col_PrzVenditaScontato As DataGridViewTextBoxColumn
    Friend WithEvents col_PrzScontatoivato As DataGridViewTextBoxColumn
    Friend WithEvents col_AliqIva As DataGridViewTextBoxColumn
End Class
