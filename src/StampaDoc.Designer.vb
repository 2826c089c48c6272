<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class StampaDoc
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

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form.
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StampaDoc))
        Me.DTRigheDocumentoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataSet1 = New ObveVik.DataSet1()
        Me.panReport = New System.Windows.Forms.Panel()
        Me.panOrdiniVenditaTop = New System.Windows.Forms.Panel()
        Me.chkHiddenColOrdV = New System.Windows.Forms.CheckBox()
        Me.panOrdiniVenditaBody = New System.Windows.Forms.Panel()
        Me.btnRefreshReport = New System.Windows.Forms.Button()
        Me.cmbLayoutPrint = New System.Windows.Forms.ComboBox()
        Me.Label51 = New System.Windows.Forms.Label()
        CType(Me.DTRigheDocumentoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panOrdiniVenditaTop.SuspendLayout()
        Me.SuspendLayout()
        '
        'DTRigheDocumentoBindingSource
        '
        Me.DTRigheDocumentoBindingSource.DataMember = "DTRigheDocumento"
        Me.DTRigheDocumentoBindingSource.DataSource = Me.DataSet1
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "DataSet1"
        Me.DataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'panReport
        '
        Me.panReport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panReport.Location = New System.Drawing.Point(0, 0)
        Me.panReport.Name = "panReport"
        Me.panReport.Size = New System.Drawing.Size(907, 688)
        Me.panReport.TabIndex = 4
        '
        'panOrdiniVenditaTop
        '
        Me.panOrdiniVenditaTop.BackColor = System.Drawing.SystemColors.Info
        Me.panOrdiniVenditaTop.Controls.Add(Me.btnRefreshReport)
        Me.panOrdiniVenditaTop.Controls.Add(Me.cmbLayoutPrint)
        Me.panOrdiniVenditaTop.Controls.Add(Me.Label51)
        Me.panOrdiniVenditaTop.Controls.Add(Me.chkHiddenColOrdV)
        Me.panOrdiniVenditaTop.Controls.Add(Me.panOrdiniVenditaBody)
        Me.panOrdiniVenditaTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panOrdiniVenditaTop.Location = New System.Drawing.Point(0, 0)
        Me.panOrdiniVenditaTop.Name = "panOrdiniVenditaTop"
        Me.panOrdiniVenditaTop.Size = New System.Drawing.Size(907, 688)
        Me.panOrdiniVenditaTop.TabIndex = 5
        Me.panOrdiniVenditaTop.Visible = False
        '
        'chkHiddenColOrdV
        '
        Me.chkHiddenColOrdV.AutoSize = True
        Me.chkHiddenColOrdV.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkHiddenColOrdV.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.chkHiddenColOrdV.Location = New System.Drawing.Point(7, 10)
        Me.chkHiddenColOrdV.Name = "chkHiddenColOrdV"
        Me.chkHiddenColOrdV.Size = New System.Drawing.Size(283, 17)
        Me.chkHiddenColOrdV.TabIndex = 936
        Me.chkHiddenColOrdV.Text = "Non mostrare Prezzi vendita, Iva, sconto e Importo"
        Me.chkHiddenColOrdV.UseVisualStyleBackColor = False
        '
        'panOrdiniVenditaBody
        '
        Me.panOrdiniVenditaBody.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panOrdiniVenditaBody.BackColor = System.Drawing.SystemColors.Control
        Me.panOrdiniVenditaBody.Location = New System.Drawing.Point(0, 33)
        Me.panOrdiniVenditaBody.Name = "panOrdiniVenditaBody"
        Me.panOrdiniVenditaBody.Size = New System.Drawing.Size(907, 655)
        Me.panOrdiniVenditaBody.TabIndex = 937
        '
        'btnRefreshReport
        '
        Me.btnRefreshReport.Location = New System.Drawing.Point(727, 6)
        Me.btnRefreshReport.Name = "btnRefreshReport"
        Me.btnRefreshReport.Size = New System.Drawing.Size(75, 23)
        Me.btnRefreshReport.TabIndex = 940
        Me.btnRefreshReport.Text = "Aggiorna Anteprima"
        Me.btnRefreshReport.UseVisualStyleBackColor = True
        '
        'cmbLayoutPrint
        '
        Me.cmbLayoutPrint.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbLayoutPrint.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbLayoutPrint.BackColor = System.Drawing.Color.Lavender
        Me.cmbLayoutPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbLayoutPrint.DisplayMember = "Descrizione"
        Me.cmbLayoutPrint.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLayoutPrint.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmbLayoutPrint.FormattingEnabled = True
        Me.cmbLayoutPrint.Items.AddRange(New Object() {"Layout standard (corpo doc. con righe verticali continue)", "Layout semplificato (griglia evidenziata, vista compatta)"})
        Me.cmbLayoutPrint.Location = New System.Drawing.Point(396, 6)
        Me.cmbLayoutPrint.Name = "cmbLayoutPrint"
        Me.cmbLayoutPrint.Size = New System.Drawing.Size(325, 21)
        Me.cmbLayoutPrint.TabIndex = 939
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label51.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label51.Location = New System.Drawing.Point(304, 10)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(86, 13)
        Me.Label51.TabIndex = 938
        Me.Label51.Text = "Layout del report"
        '
        'StampaDoc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(907, 688)
        Me.Controls.Add(Me.panOrdiniVenditaTop)
        Me.Controls.Add(Me.panReport)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "StampaDoc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Anteprima di Stampa"
        CType(Me.DTRigheDocumentoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panOrdiniVenditaTop.ResumeLayout(False)
        Me.panOrdiniVenditaTop.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panReport As Panel
    Friend WithEvents DTRigheDocumentoBindingSource As BindingSource
    Friend WithEvents DataSet1 As ObveVik.DataSet1
    Friend WithEvents panOrdiniVenditaTop As Panel
    Friend WithEvents chkHiddenColOrdV As CheckBox
    Friend WithEvents panOrdiniVenditaBody As Panel
    Friend WithEvents btnRefreshReport As Button
    Friend WithEvents cmbLayoutPrint As ComboBox
    Friend WithEvents Label51 As Label
End Class
