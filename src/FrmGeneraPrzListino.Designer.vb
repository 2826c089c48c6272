<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmGeneraPrzListino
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
        Me.lblListino = New System.Windows.Forms.Label()
        Me.txtIDListino = New System.Windows.Forms.TextBox()
        Me.txtNumRiga = New System.Windows.Forms.TextBox()
        Me.chkPrezzoBase = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbPrezzoBase = New System.Windows.Forms.ComboBox()
        Me.txtPrezzoBase = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtRicarico = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtImportoFisso = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtSconto = New System.Windows.Forms.TextBox()
        Me.chkAggAutomatico = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtPrezzoNetto = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtPrezzoIvato = New System.Windows.Forms.TextBox()
        Me.lblIva = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblListino
        '
        Me.lblListino.AutoSize = True
        Me.lblListino.Location = New System.Drawing.Point(12, 12)
        Me.lblListino.Name = "lblListino"
        Me.lblListino.Size = New System.Drawing.Size(400, 15)
        Me.lblListino.TabIndex = 0
        Me.lblListino.Text = ""
        Me.lblListino.ForeColor = System.Drawing.Color.Navy
        '
        'txtIDListino
        '
        Me.txtIDListino.Location = New System.Drawing.Point(330, 9)
        Me.txtIDListino.Name = "txtIDListino"
        Me.txtIDListino.Size = New System.Drawing.Size(40, 21)
        Me.txtIDListino.TabIndex = 1
        Me.txtIDListino.Visible = False
        '
        'txtNumRiga
        '
        Me.txtNumRiga.Location = New System.Drawing.Point(376, 9)
        Me.txtNumRiga.Name = "txtNumRiga"
        Me.txtNumRiga.Size = New System.Drawing.Size(40, 21)
        Me.txtNumRiga.TabIndex = 2
        Me.txtNumRiga.Visible = False
        '
        'chkPrezzoBase
        '
        Me.chkPrezzoBase.AutoSize = True
        Me.chkPrezzoBase.Location = New System.Drawing.Point(12, 40)
        Me.chkPrezzoBase.Name = "chkPrezzoBase"
        Me.chkPrezzoBase.Size = New System.Drawing.Size(300, 17)
        Me.chkPrezzoBase.TabIndex = 3
        Me.chkPrezzoBase.Text = "Calcola il prezzo dal prezzo base"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 70)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 15)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Prezzo base"
        '
        'cmbPrezzoBase
        '
        Me.cmbPrezzoBase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrezzoBase.FormattingEnabled = True
        Me.cmbPrezzoBase.Location = New System.Drawing.Point(130, 67)
        Me.cmbPrezzoBase.Name = "cmbPrezzoBase"
        Me.cmbPrezzoBase.Size = New System.Drawing.Size(190, 21)
        Me.cmbPrezzoBase.TabIndex = 5
        '
        'txtPrezzoBase
        '
        Me.txtPrezzoBase.Location = New System.Drawing.Point(326, 67)
        Me.txtPrezzoBase.Name = "txtPrezzoBase"
        Me.txtPrezzoBase.Size = New System.Drawing.Size(90, 21)
        Me.txtPrezzoBase.TabIndex = 6
        Me.txtPrezzoBase.ReadOnly = True
        Me.txtPrezzoBase.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtPrezzoBase.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 102)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 15)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Ricarico %"
        '
        'txtRicarico
        '
        Me.txtRicarico.Location = New System.Drawing.Point(130, 99)
        Me.txtRicarico.Name = "txtRicarico"
        Me.txtRicarico.Size = New System.Drawing.Size(90, 21)
        Me.txtRicarico.TabIndex = 8
        Me.txtRicarico.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 134)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 15)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Importo fisso"
        '
        'txtImportoFisso
        '
        Me.txtImportoFisso.Location = New System.Drawing.Point(130, 131)
        Me.txtImportoFisso.Name = "txtImportoFisso"
        Me.txtImportoFisso.Size = New System.Drawing.Size(90, 21)
        Me.txtImportoFisso.TabIndex = 10
        Me.txtImportoFisso.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 166)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 15)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Sconto %"
        '
        'txtSconto
        '
        Me.txtSconto.Location = New System.Drawing.Point(130, 163)
        Me.txtSconto.Name = "txtSconto"
        Me.txtSconto.Size = New System.Drawing.Size(90, 21)
        Me.txtSconto.TabIndex = 12
        Me.txtSconto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkAggAutomatico
        '
        Me.chkAggAutomatico.AutoSize = True
        Me.chkAggAutomatico.Location = New System.Drawing.Point(12, 196)
        Me.chkAggAutomatico.Name = "chkAggAutomatico"
        Me.chkAggAutomatico.Size = New System.Drawing.Size(400, 17)
        Me.chkAggAutomatico.TabIndex = 13
        Me.chkAggAutomatico.Text = "Aggiorna il prezzo quando cambia il prezzo base"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 232)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 15)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Prezzo netto"
        '
        'txtPrezzoNetto
        '
        Me.txtPrezzoNetto.Location = New System.Drawing.Point(130, 229)
        Me.txtPrezzoNetto.Name = "txtPrezzoNetto"
        Me.txtPrezzoNetto.Size = New System.Drawing.Size(90, 21)
        Me.txtPrezzoNetto.TabIndex = 15
        Me.txtPrezzoNetto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 264)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 15)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Prezzo ivato"
        '
        'txtPrezzoIvato
        '
        Me.txtPrezzoIvato.Location = New System.Drawing.Point(130, 261)
        Me.txtPrezzoIvato.Name = "txtPrezzoIvato"
        Me.txtPrezzoIvato.Size = New System.Drawing.Size(90, 21)
        Me.txtPrezzoIvato.TabIndex = 17
        Me.txtPrezzoIvato.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblIva
        '
        Me.lblIva.AutoSize = True
        Me.lblIva.Location = New System.Drawing.Point(228, 264)
        Me.lblIva.Name = "lblIva"
        Me.lblIva.Size = New System.Drawing.Size(190, 15)
        Me.lblIva.TabIndex = 18
        Me.lblIva.Text = ""
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(236, 340)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(85, 28)
        Me.btnOK.TabIndex = 19
        Me.btnOK.Text = "Applica"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Location = New System.Drawing.Point(331, 340)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(85, 28)
        Me.btnAnnulla.TabIndex = 20
        Me.btnAnnulla.Text = "Annulla"
        Me.btnAnnulla.UseVisualStyleBackColor = True
        '
        'FrmGeneraPrzListino
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(430, 380)
        Me.Controls.Add(Me.lblListino)
        Me.Controls.Add(Me.txtIDListino)
        Me.Controls.Add(Me.txtNumRiga)
        Me.Controls.Add(Me.chkPrezzoBase)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbPrezzoBase)
        Me.Controls.Add(Me.txtPrezzoBase)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtRicarico)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtImportoFisso)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtSconto)
        Me.Controls.Add(Me.chkAggAutomatico)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtPrezzoNetto)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtPrezzoIvato)
        Me.Controls.Add(Me.lblIva)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "FrmGeneraPrzListino"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Genera prezzo di listino"
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblListino As System.Windows.Forms.Label
    Friend WithEvents txtIDListino As System.Windows.Forms.TextBox
    Friend WithEvents txtNumRiga As System.Windows.Forms.TextBox
    Friend WithEvents chkPrezzoBase As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbPrezzoBase As System.Windows.Forms.ComboBox
    Friend WithEvents txtPrezzoBase As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtRicarico As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtImportoFisso As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtSconto As System.Windows.Forms.TextBox
    Friend WithEvents chkAggAutomatico As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtPrezzoNetto As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtPrezzoIvato As System.Windows.Forms.TextBox
    Friend WithEvents lblIva As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
End Class
