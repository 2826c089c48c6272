<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListaPrelievo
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
        Me.dgElencoProdotti = New System.Windows.Forms.DataGridView()
        Me.chkNascondiProdottiSenzaUbicaz = New System.Windows.Forms.CheckBox()
        Me.btnAnteprimaStampa = New System.Windows.Forms.Button()
        Me.btnAnnulla_Click = New System.Windows.Forms.Button()
        Me.rptListaProdotti = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.DTListaPrelievoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataSet1 = New ObveVik.DataSet1()
        CType(Me.dgElencoProdotti, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DTListaPrelievoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgElencoProdotti
        '
        Me.dgElencoProdotti.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgElencoProdotti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgElencoProdotti.Location = New System.Drawing.Point(261, 629)
        Me.dgElencoProdotti.Name = "dgElencoProdotti"
        Me.dgElencoProdotti.Size = New System.Drawing.Size(94, 31)
        Me.dgElencoProdotti.TabIndex = 0
        Me.dgElencoProdotti.Visible = False
        '
        'chkNascondiProdottiSenzaUbicaz
        '
        Me.chkNascondiProdottiSenzaUbicaz.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkNascondiProdottiSenzaUbicaz.AutoSize = True
        Me.chkNascondiProdottiSenzaUbicaz.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkNascondiProdottiSenzaUbicaz.Location = New System.Drawing.Point(12, 643)
        Me.chkNascondiProdottiSenzaUbicaz.Name = "chkNascondiProdottiSenzaUbicaz"
        Me.chkNascondiProdottiSenzaUbicaz.Size = New System.Drawing.Size(194, 17)
        Me.chkNascondiProdottiSenzaUbicaz.TabIndex = 1
        Me.chkNascondiProdottiSenzaUbicaz.Text = "Nascondi prodotti senza ubicazione"
        Me.chkNascondiProdottiSenzaUbicaz.UseVisualStyleBackColor = True
        '
        'btnAnteprimaStampa
        '
        Me.btnAnteprimaStampa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnteprimaStampa.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAnteprimaStampa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAnteprimaStampa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAnteprimaStampa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnteprimaStampa.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnteprimaStampa.ForeColor = System.Drawing.Color.Black
        Me.btnAnteprimaStampa.Image = My.Resources.Resources.w10_file_preview_30px
        Me.btnAnteprimaStampa.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAnteprimaStampa.Location = New System.Drawing.Point(414, 629)
        Me.btnAnteprimaStampa.Name = "btnAnteprimaStampa"
        Me.btnAnteprimaStampa.Size = New System.Drawing.Size(110, 40)
        Me.btnAnteprimaStampa.TabIndex = 898
        Me.btnAnteprimaStampa.Text = "Anteprima" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "di stampa"
        Me.btnAnteprimaStampa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAnteprimaStampa.UseVisualStyleBackColor = False
        '
        'btnAnnulla_Click
        '
        Me.btnAnnulla_Click.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnnulla_Click.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAnnulla_Click.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAnnulla_Click.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAnnulla_Click.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnnulla_Click.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnnulla_Click.ForeColor = System.Drawing.Color.Black
        Me.btnAnnulla_Click.Image = My.Resources.Resources.win10_exit_32px
        Me.btnAnnulla_Click.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAnnulla_Click.Location = New System.Drawing.Point(524, 629)
        Me.btnAnnulla_Click.Name = "btnAnnulla_Click"
        Me.btnAnnulla_Click.Size = New System.Drawing.Size(110, 40)
        Me.btnAnnulla_Click.TabIndex = 899
        Me.btnAnnulla_Click.TabStop = False
        Me.btnAnnulla_Click.Text = "Chiudi"
        Me.btnAnnulla_Click.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAnnulla_Click.UseVisualStyleBackColor = False
        '
        'rptListaProdotti
        '
        Me.rptListaProdotti.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rptListaProdotti.LocalReport.ReportEmbeddedResource = "ObveVik.rptListaPrelievoProdotti.rdlc"
        Me.rptListaProdotti.Location = New System.Drawing.Point(2, 2)
        Me.rptListaProdotti.Name = "rptListaProdotti"
        Me.rptListaProdotti.ServerReport.BearerToken = Nothing
        Me.rptListaProdotti.Size = New System.Drawing.Size(632, 621)
        Me.rptListaProdotti.TabIndex = 901
        '
        'DTListaPrelievoBindingSource
        '
        Me.DTListaPrelievoBindingSource.DataMember = "DTListaPrelievo"
        Me.DTListaPrelievoBindingSource.DataSource = Me.DataSet1
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "DataSet1"
        Me.DataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'frmListaPrelievo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(637, 672)
        Me.Controls.Add(Me.rptListaProdotti)
        Me.Controls.Add(Me.btnAnnulla_Click)
        Me.Controls.Add(Me.btnAnteprimaStampa)
        Me.Controls.Add(Me.chkNascondiProdottiSenzaUbicaz)
        Me.Controls.Add(Me.dgElencoProdotti)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmListaPrelievo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmListaPrelievo"
        CType(Me.dgElencoProdotti, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DTListaPrelievoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents dgElencoProdotti As DataGridView
    Friend WithEvents chkNascondiProdottiSenzaUbicaz As CheckBox
    Friend WithEvents btnAnteprimaStampa As Button
    Friend WithEvents btnAnnulla_Click As Button
    Friend WithEvents rptListaProdotti As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents DTListaPrelievoBindingSource As BindingSource
    Friend WithEvents DataSet1 As DataSet1
End Class
