<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WebServizioPA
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
        Me.pnlIndirizzo = New System.Windows.Forms.Panel()
        Me.txtIndirizzo = New System.Windows.Forms.TextBox()
        Me.lnkApriNelBrowser = New System.Windows.Forms.LinkLabel()
        Me.wbServizio = New System.Windows.Forms.WebBrowser()
        Me.pnlIndirizzo.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlIndirizzo
        '
        Me.pnlIndirizzo.Controls.Add(Me.txtIndirizzo)
        Me.pnlIndirizzo.Controls.Add(Me.lnkApriNelBrowser)
        Me.pnlIndirizzo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlIndirizzo.Name = "pnlIndirizzo"
        Me.pnlIndirizzo.Size = New System.Drawing.Size(984, 30)
        '
        'txtIndirizzo
        '
        Me.txtIndirizzo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIndirizzo.Location = New System.Drawing.Point(6, 5)
        Me.txtIndirizzo.Name = "txtIndirizzo"
        Me.txtIndirizzo.ReadOnly = True
        Me.txtIndirizzo.Size = New System.Drawing.Size(820, 20)
        '
        'lnkApriNelBrowser
        '
        Me.lnkApriNelBrowser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkApriNelBrowser.AutoSize = True
        Me.lnkApriNelBrowser.Location = New System.Drawing.Point(836, 8)
        Me.lnkApriNelBrowser.Name = "lnkApriNelBrowser"
        Me.lnkApriNelBrowser.Text = "Apri nel browser"
        '
        'wbServizio
        '
        Me.wbServizio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wbServizio.Name = "wbServizio"
        Me.wbServizio.ScriptErrorsSuppressed = True
        '
        'WebServizioPA
        '
        Me.ClientSize = New System.Drawing.Size(984, 661)
        Me.Controls.Add(Me.wbServizio)
        Me.Controls.Add(Me.pnlIndirizzo)
        Me.Name = "WebServizioPA"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Servizio Fatturazione Elettronica"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlIndirizzo.ResumeLayout(False)
        Me.pnlIndirizzo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlIndirizzo As System.Windows.Forms.Panel
    Friend WithEvents txtIndirizzo As System.Windows.Forms.TextBox
    Friend WithEvents lnkApriNelBrowser As System.Windows.Forms.LinkLabel
    Friend WithEvents wbServizio As System.Windows.Forms.WebBrowser
End Class
