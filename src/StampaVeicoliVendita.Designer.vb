<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class StampaVeicoliVendita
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StampaVeicoliVendita))
        Me.panReport = New System.Windows.Forms.Panel()
        Me.DataSet1 = New ObveVik.DataSet1()
        Me.TabVeicoli_SchedaClienteBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TabVeicoli_SchedaClienteTableAdapter = New ObveVik.DataSet1TableAdapters.TabVeicoli_SchedaClienteTableAdapter()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabVeicoli_SchedaClienteBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panReport
        '
        Me.panReport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panReport.Location = New System.Drawing.Point(0, 0)
        Me.panReport.Name = "panReport"
        Me.panReport.Size = New System.Drawing.Size(784, 561)
        Me.panReport.TabIndex = 5
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "DataSet1"
        Me.DataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'TabVeicoli_SchedaClienteBindingSource
        '
        Me.TabVeicoli_SchedaClienteBindingSource.DataMember = "TabVeicoli_SchedaCliente"
        Me.TabVeicoli_SchedaClienteBindingSource.DataSource = Me.DataSet1
        '
        'TabVeicoli_SchedaClienteTableAdapter
        '
        Me.TabVeicoli_SchedaClienteTableAdapter.ClearBeforeFill = True
        '
        'StampaVeicoliVendita
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Controls.Add(Me.panReport)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "StampaVeicoliVendita"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stampa Contratto"
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabVeicoli_SchedaClienteBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panReport As Panel
    Friend WithEvents TabVeicoli_SchedaClienteBindingSource As BindingSource
    Friend WithEvents DataSet1 As DataSet1
    Friend WithEvents TabVeicoli_SchedaClienteTableAdapter As DataSet1TableAdapters.TabVeicoli_SchedaClienteTableAdapter
End Class
