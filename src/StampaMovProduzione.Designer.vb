<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StampaMovProduzione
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
        Me.components = New System.ComponentModel.Container()
        Dim ReportDataSource1 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StampaMovProduzione))
        Me.MovimentazioneArticoliBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataSet1 = New ObveVik.DataSet1()
        Me.rptStampMovimArtProdotto = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.MovimentazioneArticoliTableAdapter = New ObveVik.DataSet1TableAdapters.MovimentazioneArticoliTableAdapter()
        CType(Me.MovimentazioneArticoliBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MovimentazioneArticoliBindingSource
        '
        Me.MovimentazioneArticoliBindingSource.DataMember = "MovimentazioneArticoli"
        Me.MovimentazioneArticoliBindingSource.DataSource = Me.DataSet1
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "DataSet1"
        Me.DataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'rptStampMovimArtProdotto
        '
        Me.rptStampMovimArtProdotto.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource1.Name = "dsMovimenti"
        ReportDataSource1.Value = Me.MovimentazioneArticoliBindingSource
        Me.rptStampMovimArtProdotto.LocalReport.DataSources.Add(ReportDataSource1)
        Me.rptStampMovimArtProdotto.LocalReport.ReportEmbeddedResource = "ObveVik.StampaMovProduzione.rdlc"
        Me.rptStampMovimArtProdotto.Location = New System.Drawing.Point(0, 0)
        Me.rptStampMovimArtProdotto.Name = "rptStampMovimArtProdotto"
        Me.rptStampMovimArtProdotto.Size = New System.Drawing.Size(784, 562)
        Me.rptStampMovimArtProdotto.TabIndex = 1
        '
        'MovimentazioneArticoliTableAdapter
        '
        Me.MovimentazioneArticoliTableAdapter.ClearBeforeFill = True
        '
        'StampaMovProduzione
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 562)
        Me.Controls.Add(Me.rptStampMovimArtProdotto)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "StampaMovProduzione"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stampa Movimenti"
        CType(Me.MovimentazioneArticoliBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rptStampMovimArtProdotto As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents MovimentazioneArticoliBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DataSet1 As ObveVik.DataSet1
    Friend WithEvents MovimentazioneArticoliTableAdapter As ObveVik.DataSet1TableAdapters.MovimentazioneArticoliTableAdapter
End Class
