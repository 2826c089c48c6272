<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class provaStampaPOS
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ReportDataSource1 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(provaStampaPOS))
        Me.DTRigheDocumentoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataSet1 = New ObveVik.DataSet1()
        Me.rptStampaPOS = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        CType(Me.DTRigheDocumentoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'rptStampaPOS
        '
        Me.rptStampaPOS.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource1.Name = "DSDettaglioDoc"
        ReportDataSource1.Value = Me.DTRigheDocumentoBindingSource
        Me.rptStampaPOS.LocalReport.DataSources.Add(ReportDataSource1)
        Me.rptStampaPOS.LocalReport.ReportEmbeddedResource = "ObveVik.rptStampaSuPOS.rdlc"
        Me.rptStampaPOS.Location = New System.Drawing.Point(0, 0)
        Me.rptStampaPOS.Name = "rptStampaPOS"
        Me.rptStampaPOS.Size = New System.Drawing.Size(289, 385)
        Me.rptStampaPOS.TabIndex = 0
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'provaStampaPOS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(289, 385)
        Me.Controls.Add(Me.rptStampaPOS)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "provaStampaPOS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stampa Anteprima"
        CType(Me.DTRigheDocumentoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents rptStampaPOS As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents PrintDialog1 As PrintDialog
    Friend WithEvents DTRigheDocumentoBindingSource As BindingSource
    Friend WithEvents DataSet1 As DataSet1
End Class
