<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class StampaGestPartite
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
        Dim ReportDataSource1 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StampaGestPartite))
        Me.DTGestPartiteBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataSet1 = New ObveVik.DataSet1()
        Me.rpt_GestPartite = New Microsoft.Reporting.WinForms.ReportViewer()
        CType(Me.DTGestPartiteBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DTGestPartiteBindingSource
        '
        Me.DTGestPartiteBindingSource.DataMember = "DTGestPartite"
        Me.DTGestPartiteBindingSource.DataSource = Me.DataSet1
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "DataSet1"
        Me.DataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'rpt_GestPartite
        '
        Me.rpt_GestPartite.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource1.Name = "DataSet1"
        ReportDataSource1.Value = Me.DTGestPartiteBindingSource
        Me.rpt_GestPartite.LocalReport.DataSources.Add(ReportDataSource1)
        Me.rpt_GestPartite.LocalReport.ReportEmbeddedResource = "ObveVik.rptGestPartite.rdlc"
        Me.rpt_GestPartite.Location = New System.Drawing.Point(0, 0)
        Me.rpt_GestPartite.Name = "rpt_GestPartite"
        Me.rpt_GestPartite.Size = New System.Drawing.Size(784, 561)
        Me.rpt_GestPartite.TabIndex = 0
        '
        'StampaGestPartite
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Controls.Add(Me.rpt_GestPartite)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "StampaGestPartite"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Anteprima Stampa Partitario Clienti e Fornitori"
        CType(Me.DTGestPartiteBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rpt_GestPartite As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents DTGestPartiteBindingSource As BindingSource
    Friend WithEvents DataSet1 As DataSet1
End Class
