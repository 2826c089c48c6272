<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StampaProvvigioni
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
        Me.ProvvigioniBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.rptProvvigioni = New Microsoft.Reporting.WinForms.ReportViewer()
        CType(Me.ProvvigioniBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ProvvigioniBindingSource
        '
        '
        'rptProvvigioni
        '
        Me.rptProvvigioni.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rptProvvigioni.Location = New System.Drawing.Point(0, 0)
        Me.rptProvvigioni.Name = "rptProvvigioni"
        Me.rptProvvigioni.Size = New System.Drawing.Size(900, 600)
        Me.rptProvvigioni.TabIndex = 0
        '
        'StampaProvvigioni
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Controls.Add(Me.rptProvvigioni)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "StampaProvvigioni"
        Me.Text = "Anteprima Stampa Provvigioni"
        CType(Me.ProvvigioniBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ProvvigioniBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents rptProvvigioni As Microsoft.Reporting.WinForms.ReportViewer
End Class
