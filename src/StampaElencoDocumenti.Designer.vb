<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StampaElencoDocumenti
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.rptElenco = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.SuspendLayout()
        '
        'rptElenco
        '
        Me.rptElenco.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rptElenco.LocalReport.ReportEmbeddedResource = "ObveVik.StampaElencoDocumenti.rdlc"
        Me.rptElenco.Location = New System.Drawing.Point(0, 0)
        Me.rptElenco.Name = "rptElenco"
        Me.rptElenco.ServerReport.BearerToken = Nothing
        Me.rptElenco.Size = New System.Drawing.Size(900, 600)
        Me.rptElenco.TabIndex = 0
        '
        'StampaElencoDocumenti
        '
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Me.Controls.Add(Me.rptElenco)
        Me.Name = "StampaElencoDocumenti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stampa"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents rptElenco As Microsoft.Reporting.WinForms.ReportViewer
End Class
