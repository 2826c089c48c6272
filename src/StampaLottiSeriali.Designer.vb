<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StampaLottiSeriali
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ReportDataSource1 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim ReportDataSource2 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StampaLottiSeriali))
        Me.DTLottiSerialiBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataSet1 = New ObveVik.DataSet1()
        Me.rptLottiEScadenza = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.rptArtConSeriali = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.DTLottiSerialiTableAdapter = New ObveVik.DataSet1TableAdapters.DTLottiSerialiTableAdapter()
        CType(Me.DTLottiSerialiBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DTLottiSerialiBindingSource
        '
        Me.DTLottiSerialiBindingSource.DataMember = "DTLottiSeriali"
        Me.DTLottiSerialiBindingSource.DataSource = Me.DataSet1
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "DataSet1"
        Me.DataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'rptLottiEScadenza
        '
        Me.rptLottiEScadenza.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource1.Name = "DataSet1"
        ReportDataSource1.Value = Me.DTLottiSerialiBindingSource
        Me.rptLottiEScadenza.LocalReport.DataSources.Add(ReportDataSource1)
        Me.rptLottiEScadenza.LocalReport.ReportEmbeddedResource = "ObveVik.rptLottiEScadenze.rdlc"
        Me.rptLottiEScadenza.Location = New System.Drawing.Point(0, 0)
        Me.rptLottiEScadenza.Name = "rptLottiEScadenza"
        Me.rptLottiEScadenza.Size = New System.Drawing.Size(784, 562)
        Me.rptLottiEScadenza.TabIndex = 0
        '
        'rptArtConSeriali
        '
        Me.rptArtConSeriali.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource2.Name = "DataSet1"
        ReportDataSource2.Value = Me.DTLottiSerialiBindingSource
        Me.rptArtConSeriali.LocalReport.DataSources.Add(ReportDataSource2)
        Me.rptArtConSeriali.LocalReport.ReportEmbeddedResource = "ObveVik.rptArtConSeriali.rdlc"
        Me.rptArtConSeriali.Location = New System.Drawing.Point(0, 0)
        Me.rptArtConSeriali.Name = "rptArtConSeriali"
        Me.rptArtConSeriali.Size = New System.Drawing.Size(784, 562)
        Me.rptArtConSeriali.TabIndex = 1
        '
        'DTLottiSerialiTableAdapter
        '
        Me.DTLottiSerialiTableAdapter.ClearBeforeFill = True
        '
        'StampaLottiSeriali
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 562)
        Me.Controls.Add(Me.rptArtConSeriali)
        Me.Controls.Add(Me.rptLottiEScadenza)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "StampaLottiSeriali"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stampa Situazione Lotti e Seriale"
        CType(Me.DTLottiSerialiBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents rptLottiEScadenza As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents rptArtConSeriali As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents DTLottiSerialiBindingSource As BindingSource
    Friend WithEvents DataSet1 As DataSet1
    Friend WithEvents DTLottiSerialiTableAdapter As DataSet1TableAdapters.DTLottiSerialiTableAdapter
End Class
