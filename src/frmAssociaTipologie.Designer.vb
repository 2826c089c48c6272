<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAssociaTipologie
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblArtMagazzino = New System.Windows.Forms.Label()
        Me.txtArtMagazzino = New System.Windows.Forms.TextBox()
        Me.lblArtAssemblato = New System.Windows.Forms.Label()
        Me.txtArtAssemblato = New System.Windows.Forms.TextBox()
        Me.lblLottiScadenza = New System.Windows.Forms.Label()
        Me.txtLottiScadenza = New System.Windows.Forms.TextBox()
        Me.lblArtSeriale = New System.Windows.Forms.Label()
        Me.txtArtSeriale = New System.Windows.Forms.TextBox()
        Me.lblTaglieColori = New System.Windows.Forms.Label()
        Me.txtTaglieColori = New System.Windows.Forms.TextBox()
        Me.btnSalva = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(420, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Testo della colonna ""Tipologia"" del file Excel per ogni tipo di articolo:"
        '
        'lblArtMagazzino
        '
        Me.lblArtMagazzino.AutoSize = True
        Me.lblArtMagazzino.Location = New System.Drawing.Point(12, 41)
        Me.lblArtMagazzino.Name = "lblArtMagazzino"
        Me.lblArtMagazzino.Size = New System.Drawing.Size(190, 15)
        Me.lblArtMagazzino.TabIndex = 1
        Me.lblArtMagazzino.Text = "Articolo di magazzino"
        '
        'txtArtMagazzino
        '
        Me.txtArtMagazzino.Location = New System.Drawing.Point(210, 38)
        Me.txtArtMagazzino.Name = "txtArtMagazzino"
        Me.txtArtMagazzino.Size = New System.Drawing.Size(220, 21)
        Me.txtArtMagazzino.TabIndex = 2
        '
        'lblArtAssemblato
        '
        Me.lblArtAssemblato.AutoSize = True
        Me.lblArtAssemblato.Location = New System.Drawing.Point(12, 71)
        Me.lblArtAssemblato.Name = "lblArtAssemblato"
        Me.lblArtAssemblato.Size = New System.Drawing.Size(190, 15)
        Me.lblArtAssemblato.TabIndex = 3
        Me.lblArtAssemblato.Text = "Articolo assemblato (distinta)"
        '
        'txtArtAssemblato
        '
        Me.txtArtAssemblato.Location = New System.Drawing.Point(210, 68)
        Me.txtArtAssemblato.Name = "txtArtAssemblato"
        Me.txtArtAssemblato.Size = New System.Drawing.Size(220, 21)
        Me.txtArtAssemblato.TabIndex = 4
        '
        'lblLottiScadenza
        '
        Me.lblLottiScadenza.AutoSize = True
        Me.lblLottiScadenza.Location = New System.Drawing.Point(12, 101)
        Me.lblLottiScadenza.Name = "lblLottiScadenza"
        Me.lblLottiScadenza.Size = New System.Drawing.Size(190, 15)
        Me.lblLottiScadenza.TabIndex = 5
        Me.lblLottiScadenza.Text = "Articolo con lotti e scadenza"
        '
        'txtLottiScadenza
        '
        Me.txtLottiScadenza.Location = New System.Drawing.Point(210, 98)
        Me.txtLottiScadenza.Name = "txtLottiScadenza"
        Me.txtLottiScadenza.Size = New System.Drawing.Size(220, 21)
        Me.txtLottiScadenza.TabIndex = 6
        '
        'lblArtSeriale
        '
        Me.lblArtSeriale.AutoSize = True
        Me.lblArtSeriale.Location = New System.Drawing.Point(12, 131)
        Me.lblArtSeriale.Name = "lblArtSeriale"
        Me.lblArtSeriale.Size = New System.Drawing.Size(190, 15)
        Me.lblArtSeriale.TabIndex = 7
        Me.lblArtSeriale.Text = "Articolo con numero seriale"
        '
        'txtArtSeriale
        '
        Me.txtArtSeriale.Location = New System.Drawing.Point(210, 128)
        Me.txtArtSeriale.Name = "txtArtSeriale"
        Me.txtArtSeriale.Size = New System.Drawing.Size(220, 21)
        Me.txtArtSeriale.TabIndex = 8
        '
        'lblTaglieColori
        '
        Me.lblTaglieColori.AutoSize = True
        Me.lblTaglieColori.Location = New System.Drawing.Point(12, 161)
        Me.lblTaglieColori.Name = "lblTaglieColori"
        Me.lblTaglieColori.Size = New System.Drawing.Size(190, 15)
        Me.lblTaglieColori.TabIndex = 9
        Me.lblTaglieColori.Text = "Articolo con taglie e colori"
        '
        'txtTaglieColori
        '
        Me.txtTaglieColori.Location = New System.Drawing.Point(210, 158)
        Me.txtTaglieColori.Name = "txtTaglieColori"
        Me.txtTaglieColori.Size = New System.Drawing.Size(220, 21)
        Me.txtTaglieColori.TabIndex = 10
        '
        'btnSalva
        '
        Me.btnSalva.Location = New System.Drawing.Point(260, 196)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.Size = New System.Drawing.Size(80, 25)
        Me.btnSalva.TabIndex = 11
        Me.btnSalva.Text = "Salva"
        Me.btnSalva.UseVisualStyleBackColor = True
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Location = New System.Drawing.Point(350, 196)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(80, 25)
        Me.btnAnnulla.TabIndex = 12
        Me.btnAnnulla.Text = "Annulla"
        Me.btnAnnulla.UseVisualStyleBackColor = True
        '
        'frmAssociaTipologie
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.AcceptButton = Me.btnSalva
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(446, 233)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblArtMagazzino)
        Me.Controls.Add(Me.txtArtMagazzino)
        Me.Controls.Add(Me.lblArtAssemblato)
        Me.Controls.Add(Me.txtArtAssemblato)
        Me.Controls.Add(Me.lblLottiScadenza)
        Me.Controls.Add(Me.txtLottiScadenza)
        Me.Controls.Add(Me.lblArtSeriale)
        Me.Controls.Add(Me.txtArtSeriale)
        Me.Controls.Add(Me.lblTaglieColori)
        Me.Controls.Add(Me.txtTaglieColori)
        Me.Controls.Add(Me.btnSalva)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmAssociaTipologie"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Associa tipologie articolo - Importazione Excel"
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblArtMagazzino As System.Windows.Forms.Label
    Friend WithEvents txtArtMagazzino As System.Windows.Forms.TextBox
    Friend WithEvents lblArtAssemblato As System.Windows.Forms.Label
    Friend WithEvents txtArtAssemblato As System.Windows.Forms.TextBox
    Friend WithEvents lblLottiScadenza As System.Windows.Forms.Label
    Friend WithEvents txtLottiScadenza As System.Windows.Forms.TextBox
    Friend WithEvents lblArtSeriale As System.Windows.Forms.Label
    Friend WithEvents txtArtSeriale As System.Windows.Forms.TextBox
    Friend WithEvents lblTaglieColori As System.Windows.Forms.Label
    Friend WithEvents txtTaglieColori As System.Windows.Forms.TextBox
    Friend WithEvents btnSalva As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
End Class
