<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLiquida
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
        Me.lblAgenteT = New System.Windows.Forms.Label()
        Me.lblAgente = New System.Windows.Forms.Label()
        Me.lblClienteT = New System.Windows.Forms.Label()
        Me.lblCliente = New System.Windows.Forms.Label()
        Me.lblDocumentoT = New System.Windows.Forms.Label()
        Me.lblDocumento = New System.Windows.Forms.Label()
        Me.lblDataDocT = New System.Windows.Forms.Label()
        Me.lblDataDoc = New System.Windows.Forms.Label()
        Me.lblTotDocT = New System.Windows.Forms.Label()
        Me.lblTotDoc = New System.Windows.Forms.Label()
        Me.lblImponibileT = New System.Windows.Forms.Label()
        Me.lblImponibile = New System.Windows.Forms.Label()
        Me.lblPercT = New System.Windows.Forms.Label()
        Me.lblPerc = New System.Windows.Forms.Label()
        Me.lblProvvigioneT = New System.Windows.Forms.Label()
        Me.lblProvvigione = New System.Windows.Forms.Label()
        Me.lblStato = New System.Windows.Forms.Label()
        Me.lblDataLiq = New System.Windows.Forms.Label()
        Me.dteDataLiquidazione = New System.Windows.Forms.DateTimePicker()
        Me.btnLiquida = New System.Windows.Forms.Button()
        Me.btnAnnullaLiquidazione = New System.Windows.Forms.Button()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblAgenteT
        '
        Me.lblAgenteT.Location = New System.Drawing.Point(15, 15)
        Me.lblAgenteT.Name = "lblAgenteT"
        Me.lblAgenteT.AutoSize = True
        Me.lblAgenteT.Text = "Agente:"
        '
        'lblAgente
        '
        Me.lblAgente.Location = New System.Drawing.Point(135, 15)
        Me.lblAgente.Name = "lblAgente"
        Me.lblAgente.Size = New System.Drawing.Size(290, 15)
        '
        'lblClienteT
        '
        Me.lblClienteT.Location = New System.Drawing.Point(15, 37)
        Me.lblClienteT.Name = "lblClienteT"
        Me.lblClienteT.AutoSize = True
        Me.lblClienteT.Text = "Cliente:"
        '
        'lblCliente
        '
        Me.lblCliente.Location = New System.Drawing.Point(135, 37)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(290, 15)
        '
        'lblDocumentoT
        '
        Me.lblDocumentoT.Location = New System.Drawing.Point(15, 59)
        Me.lblDocumentoT.Name = "lblDocumentoT"
        Me.lblDocumentoT.AutoSize = True
        Me.lblDocumentoT.Text = "Documento:"
        '
        'lblDocumento
        '
        Me.lblDocumento.Location = New System.Drawing.Point(135, 59)
        Me.lblDocumento.Name = "lblDocumento"
        Me.lblDocumento.Size = New System.Drawing.Size(290, 15)
        '
        'lblDataDocT
        '
        Me.lblDataDocT.Location = New System.Drawing.Point(15, 81)
        Me.lblDataDocT.Name = "lblDataDocT"
        Me.lblDataDocT.AutoSize = True
        Me.lblDataDocT.Text = "Data documento:"
        '
        'lblDataDoc
        '
        Me.lblDataDoc.Location = New System.Drawing.Point(135, 81)
        Me.lblDataDoc.Name = "lblDataDoc"
        Me.lblDataDoc.Size = New System.Drawing.Size(290, 15)
        '
        'lblTotDocT
        '
        Me.lblTotDocT.Location = New System.Drawing.Point(15, 103)
        Me.lblTotDocT.Name = "lblTotDocT"
        Me.lblTotDocT.AutoSize = True
        Me.lblTotDocT.Text = "Totale documento:"
        '
        'lblTotDoc
        '
        Me.lblTotDoc.Location = New System.Drawing.Point(135, 103)
        Me.lblTotDoc.Name = "lblTotDoc"
        Me.lblTotDoc.Size = New System.Drawing.Size(290, 15)
        '
        'lblImponibileT
        '
        Me.lblImponibileT.Location = New System.Drawing.Point(15, 125)
        Me.lblImponibileT.Name = "lblImponibileT"
        Me.lblImponibileT.AutoSize = True
        Me.lblImponibileT.Text = "Imponibile:"
        '
        'lblImponibile
        '
        Me.lblImponibile.Location = New System.Drawing.Point(135, 125)
        Me.lblImponibile.Name = "lblImponibile"
        Me.lblImponibile.Size = New System.Drawing.Size(290, 15)
        '
        'lblPercT
        '
        Me.lblPercT.Location = New System.Drawing.Point(15, 147)
        Me.lblPercT.Name = "lblPercT"
        Me.lblPercT.AutoSize = True
        Me.lblPercT.Text = "% provvigione:"
        '
        'lblPerc
        '
        Me.lblPerc.Location = New System.Drawing.Point(135, 147)
        Me.lblPerc.Name = "lblPerc"
        Me.lblPerc.Size = New System.Drawing.Size(290, 15)
        '
        'lblProvvigioneT
        '
        Me.lblProvvigioneT.Location = New System.Drawing.Point(15, 169)
        Me.lblProvvigioneT.Name = "lblProvvigioneT"
        Me.lblProvvigioneT.AutoSize = True
        Me.lblProvvigioneT.Text = "Provvigione:"
        '
        'lblProvvigione
        '
        Me.lblProvvigione.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblProvvigione.Location = New System.Drawing.Point(135, 169)
        Me.lblProvvigione.Name = "lblProvvigione"
        Me.lblProvvigione.Size = New System.Drawing.Size(290, 15)
        '
        'lblStato
        '
        Me.lblStato.ForeColor = System.Drawing.Color.DimGray
        Me.lblStato.Location = New System.Drawing.Point(15, 196)
        Me.lblStato.Name = "lblStato"
        Me.lblStato.Size = New System.Drawing.Size(410, 15)
        '
        'lblDataLiq
        '
        Me.lblDataLiq.Location = New System.Drawing.Point(15, 224)
        Me.lblDataLiq.Name = "lblDataLiq"
        Me.lblDataLiq.AutoSize = True
        Me.lblDataLiq.Text = "Data liquidazione:"
        '
        'dteDataLiquidazione
        '
        Me.dteDataLiquidazione.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteDataLiquidazione.Location = New System.Drawing.Point(135, 221)
        Me.dteDataLiquidazione.Name = "dteDataLiquidazione"
        Me.dteDataLiquidazione.Size = New System.Drawing.Size(110, 21)
        Me.dteDataLiquidazione.TabIndex = 0
        '
        'btnLiquida
        '
        Me.btnLiquida.BackColor = System.Drawing.Color.GhostWhite
        Me.btnLiquida.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLiquida.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLiquida.Location = New System.Drawing.Point(15, 283)
        Me.btnLiquida.Name = "btnLiquida"
        Me.btnLiquida.Size = New System.Drawing.Size(120, 32)
        Me.btnLiquida.TabIndex = 1
        Me.btnLiquida.Text = "Liquida"
        '
        'btnAnnullaLiquidazione
        '
        Me.btnAnnullaLiquidazione.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAnnullaLiquidazione.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnnullaLiquidazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAnnullaLiquidazione.Location = New System.Drawing.Point(140, 283)
        Me.btnAnnullaLiquidazione.Name = "btnAnnullaLiquidazione"
        Me.btnAnnullaLiquidazione.Size = New System.Drawing.Size(140, 32)
        Me.btnAnnullaLiquidazione.TabIndex = 2
        Me.btnAnnullaLiquidazione.Text = "Annulla liquidazione"
        '
        'btnChiudi
        '
        Me.btnChiudi.BackColor = System.Drawing.Color.GhostWhite
        Me.btnChiudi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnChiudi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnChiudi.Location = New System.Drawing.Point(315, 283)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(110, 32)
        Me.btnChiudi.TabIndex = 3
        Me.btnChiudi.Text = "Chiudi"
        '
        'frmLiquida
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(440, 330)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Controls.Add(Me.btnChiudi)
        Me.Controls.Add(Me.btnAnnullaLiquidazione)
        Me.Controls.Add(Me.btnLiquida)
        Me.Controls.Add(Me.dteDataLiquidazione)
        Me.Controls.Add(Me.lblDataLiq)
        Me.Controls.Add(Me.lblStato)
        Me.Controls.Add(Me.lblProvvigione)
        Me.Controls.Add(Me.lblProvvigioneT)
        Me.Controls.Add(Me.lblPerc)
        Me.Controls.Add(Me.lblPercT)
        Me.Controls.Add(Me.lblImponibile)
        Me.Controls.Add(Me.lblImponibileT)
        Me.Controls.Add(Me.lblTotDoc)
        Me.Controls.Add(Me.lblTotDocT)
        Me.Controls.Add(Me.lblDataDoc)
        Me.Controls.Add(Me.lblDataDocT)
        Me.Controls.Add(Me.lblDocumento)
        Me.Controls.Add(Me.lblDocumentoT)
        Me.Controls.Add(Me.lblCliente)
        Me.Controls.Add(Me.lblClienteT)
        Me.Controls.Add(Me.lblAgente)
        Me.Controls.Add(Me.lblAgenteT)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.CancelButton = Me.btnChiudi
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frmLiquida"
        Me.Text = "Liquidazione provvigione"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblAgenteT As System.Windows.Forms.Label
    Friend WithEvents lblAgente As System.Windows.Forms.Label
    Friend WithEvents lblClienteT As System.Windows.Forms.Label
    Friend WithEvents lblCliente As System.Windows.Forms.Label
    Friend WithEvents lblDocumentoT As System.Windows.Forms.Label
    Friend WithEvents lblDocumento As System.Windows.Forms.Label
    Friend WithEvents lblDataDocT As System.Windows.Forms.Label
    Friend WithEvents lblDataDoc As System.Windows.Forms.Label
    Friend WithEvents lblTotDocT As System.Windows.Forms.Label
    Friend WithEvents lblTotDoc As System.Windows.Forms.Label
    Friend WithEvents lblImponibileT As System.Windows.Forms.Label
    Friend WithEvents lblImponibile As System.Windows.Forms.Label
    Friend WithEvents lblPercT As System.Windows.Forms.Label
    Friend WithEvents lblPerc As System.Windows.Forms.Label
    Friend WithEvents lblProvvigioneT As System.Windows.Forms.Label
    Friend WithEvents lblProvvigione As System.Windows.Forms.Label
    Friend WithEvents lblStato As System.Windows.Forms.Label
    Friend WithEvents lblDataLiq As System.Windows.Forms.Label
    Friend WithEvents dteDataLiquidazione As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnLiquida As System.Windows.Forms.Button
    Friend WithEvents btnAnnullaLiquidazione As System.Windows.Forms.Button
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
End Class
