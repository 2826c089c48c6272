<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class SePDF_Contratti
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SePDF_Contratti))
        Me.txtPercorsoPDF = New System.Windows.Forms.TextBox()
        Me.lblMsgNFile = New System.Windows.Forms.Label()
        Me.DataSet1 = New ObveVik.DataSet1()
        Me.TabContrattiCompravenditaBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TabContrattiCompravenditaTableAdapter = New ObveVik.DataSet1TableAdapters.TabContrattiCompravenditaTableAdapter()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.btnConferma = New System.Windows.Forms.Button()
        Me.btnModificaPathPDF = New System.Windows.Forms.Button()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabContrattiCompravenditaBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtPercorsoPDF
        '
        Me.txtPercorsoPDF.BackColor = System.Drawing.SystemColors.Info
        Me.txtPercorsoPDF.Location = New System.Drawing.Point(12, 31)
        Me.txtPercorsoPDF.Multiline = True
        Me.txtPercorsoPDF.Name = "txtPercorsoPDF"
        Me.txtPercorsoPDF.ReadOnly = True
        Me.txtPercorsoPDF.Size = New System.Drawing.Size(362, 36)
        Me.txtPercorsoPDF.TabIndex = 4
        '
        'lblMsgNFile
        '
        Me.lblMsgNFile.AutoSize = True
        Me.lblMsgNFile.Location = New System.Drawing.Point(12, 15)
        Me.lblMsgNFile.Name = "lblMsgNFile"
        Me.lblMsgNFile.Size = New System.Drawing.Size(217, 13)
        Me.lblMsgNFile.TabIndex = 722
        Me.lblMsgNFile.Text = "Il file verrà salvato nel seguente percorso"
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "DataSet1"
        Me.DataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'TabContrattiCompravenditaBindingSource
        '
        Me.TabContrattiCompravenditaBindingSource.DataMember = "TabContrattiCompravendita"
        Me.TabContrattiCompravenditaBindingSource.DataSource = Me.DataSet1
        '
        'TabContrattiCompravenditaTableAdapter
        '
        Me.TabContrattiCompravenditaTableAdapter.ClearBeforeFill = True
        '
        'Panel6
        '
        Me.Panel6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel6.Controls.Add(Me.btnChiudi)
        Me.Panel6.Controls.Add(Me.btnConferma)
        Me.Panel6.Location = New System.Drawing.Point(1, 77)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(493, 41)
        Me.Panel6.TabIndex = 1004
        '
        'btnChiudi
        '
        Me.btnChiudi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChiudi.BackColor = System.Drawing.Color.GhostWhite
        Me.btnChiudi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnChiudi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnChiudi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnChiudi.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChiudi.ForeColor = System.Drawing.Color.Black
        Me.btnChiudi.Image = My.Resources.Resources.w10_exit_22px
        Me.btnChiudi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnChiudi.Location = New System.Drawing.Point(399, 5)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(90, 30)
        Me.btnChiudi.TabIndex = 733
        Me.btnChiudi.Text = "Esci"
        Me.btnChiudi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnChiudi.UseVisualStyleBackColor = False
        '
        'btnConferma
        '
        Me.btnConferma.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnConferma.BackColor = System.Drawing.Color.GhostWhite
        Me.btnConferma.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnConferma.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnConferma.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConferma.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConferma.ForeColor = System.Drawing.Color.Black
        Me.btnConferma.Image = My.Resources.Resources.w10_checkmark_22px
        Me.btnConferma.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConferma.Location = New System.Drawing.Point(309, 5)
        Me.btnConferma.Name = "btnConferma"
        Me.btnConferma.Size = New System.Drawing.Size(90, 30)
        Me.btnConferma.TabIndex = 732
        Me.btnConferma.Text = "Conferma"
        Me.btnConferma.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnConferma.UseVisualStyleBackColor = False
        '
        'btnModificaPathPDF
        '
        Me.btnModificaPathPDF.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnModificaPathPDF.BackColor = System.Drawing.Color.GhostWhite
        Me.btnModificaPathPDF.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnModificaPathPDF.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnModificaPathPDF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnModificaPathPDF.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnModificaPathPDF.ForeColor = System.Drawing.Color.Black
        Me.btnModificaPathPDF.Image = My.Resources.Resources.w10_edit_property_32px
        Me.btnModificaPathPDF.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnModificaPathPDF.Location = New System.Drawing.Point(380, 31)
        Me.btnModificaPathPDF.Name = "btnModificaPathPDF"
        Me.btnModificaPathPDF.Size = New System.Drawing.Size(100, 36)
        Me.btnModificaPathPDF.TabIndex = 1005
        Me.btnModificaPathPDF.Text = "Modifica"
        Me.btnModificaPathPDF.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnModificaPathPDF.UseVisualStyleBackColor = False
        '
        'SePDF_Contratti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(495, 122)
        Me.Controls.Add(Me.btnModificaPathPDF)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.lblMsgNFile)
        Me.Controls.Add(Me.txtPercorsoPDF)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SePDF_Contratti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Percorso File PDF"
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabContrattiCompravenditaBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtPercorsoPDF As TextBox
    Friend WithEvents lblMsgNFile As Label
    Friend WithEvents DataSet1 As DataSet1
    Friend WithEvents TabContrattiCompravenditaBindingSource As BindingSource
    Friend WithEvents TabContrattiCompravenditaTableAdapter As DataSet1TableAdapters.TabContrattiCompravenditaTableAdapter
    Friend WithEvents Panel6 As Panel
    Friend WithEvents btnChiudi As Button
    Friend WithEvents btnConferma As Button
    Friend WithEvents btnModificaPathPDF As Button
End Class
