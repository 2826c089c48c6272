<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class StampaElencoArt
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StampaElencoArt))
        Me.ARTICOLIBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.rptElencoArticoli = New Microsoft.Reporting.WinForms.ReportViewer()
        CType(Me.ARTICOLIBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ARTICOLIBindingSource
        '
        Me.ARTICOLIBindingSource.DataMember = "ARTICOLI"
        '
        'rptElencoArticoli
        '
        Me.rptElencoArticoli.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource1.Name = "DataSet1"
        ReportDataSource1.Value = Me.ARTICOLIBindingSource
        Me.rptElencoArticoli.LocalReport.DataSources.Add(ReportDataSource1)
        Me.rptElencoArticoli.LocalReport.ReportEmbeddedResource = "ObveVik.rptElencoArticoli.rdlc"
        Me.rptElencoArticoli.Location = New System.Drawing.Point(0, 0)
        Me.rptElencoArticoli.Name = "rptElencoArticoli"
        Me.rptElencoArticoli.Size = New System.Drawing.Size(716, 562)
        Me.rptElencoArticoli.TabIndex = 0
        '
        'StampaElencoArt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(716, 562)
        Me.Controls.Add(Me.rptElencoArticoli)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "StampaElencoArt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stampa Elenco Articoli"
        CType(Me.ARTICOLIBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents rptElencoArticoli As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents ARTICOLIBindingSource As BindingSource
End Class
