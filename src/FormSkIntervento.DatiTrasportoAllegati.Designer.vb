<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FormSkIntervento
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
    End Sub

    Friend WithEvents dgIDPagamento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgIDDocumento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgDescrizioneDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgNumeroDocumento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgImportoDocumento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgIDAnagrafica As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgIDFornitore As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgRagSociale As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgDataFattura As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDRifDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn57 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn58 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn59 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn60 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn61 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn62 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn63 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn64 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn65 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn66 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn67 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn68 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn69 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn70 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn71 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn72 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn73 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn74 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn75 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn76 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn77 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn78 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn79 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn80 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn81 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn82 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn83 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn84 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn85 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn86 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn87 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn88 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class

Partial Class FormSkIntervento
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        Dim DataGridViewCellStyle901 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle902 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle903 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle904 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle905 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle906 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle907 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle908 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle909 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'txtRagSocCaricatore
        '
        Me.txtRagSocCaricatore.Name = "txtRagSocCaricatore"
        Me.txtRagSocCaricatore.Size = New System.Drawing.Size(293, 22)
        Me.txtRagSocCaricatore.TabIndex = 15
        Me.txtRagSocCaricatore.Text = "Come intestatario documento"
        '
        'txtProvCaricatore
        '
        Me.txtProvCaricatore.AcceptsReturn = True
        Me.txtProvCaricatore.AcceptsTab = True
        Me.txtProvCaricatore.BackColor = System.Drawing.Color.AliceBlue
        Me.txtProvCaricatore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProvCaricatore.Location = New System.Drawing.Point(890, 59)
        Me.txtProvCaricatore.Name = "txtProvCaricatore"
        Me.txtProvCaricatore.Size = New System.Drawing.Size(45, 22)
        Me.txtProvCaricatore.TabIndex = 19
        Me.txtProvCaricatore.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.Location = New System.Drawing.Point(62, 62)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(62, 13)
        Me.Label84.TabIndex = 840
        Me.Label84.Text = "Caricatore:"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtIndirizzoCommittente
        '
        Me.txtIndirizzoCommittente.BackColor = System.Drawing.Color.AliceBlue
        Me.txtIndirizzoCommittente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIndirizzoCommittente.Location = New System.Drawing.Point(431, 5)
        Me.txtIndirizzoCommittente.Name = "txtIndirizzoCommittente"
        Me.txtIndirizzoCommittente.Size = New System.Drawing.Size(242, 22)
        Me.txtIndirizzoCommittente.TabIndex = 9
        '
        'txtCOmuneCommittente
        '
        Me.txtCOmuneCommittente.BackColor = System.Drawing.Color.AliceBlue
        Me.txtCOmuneCommittente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCOmuneCommittente.Location = New System.Drawing.Point(674, 5)
        Me.txtCOmuneCommittente.Name = "txtCOmuneCommittente"
        Me.txtCOmuneCommittente.Size = New System.Drawing.Size(162, 22)
        Me.txtCOmuneCommittente.TabIndex = 10
        '
        'btnCommittente
        '
        Me.btnCommittente.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCommittente.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCommittente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCommittente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCommittente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCommittente.Image = My.Resources.Resources.w10_search_25px
        Me.btnCommittente.Location = New System.Drawing.Point(937, 1)
        Me.btnCommittente.Name = "btnCommittente"
        Me.btnCommittente.Size = New System.Drawing.Size(30, 30)
        Me.btnCommittente.TabIndex = 839
        Me.btnCommittente.TabStop = False
        Me.btnCommittente.UseVisualStyleBackColor = False
        '
        'txtCapCommittente
        '
        Me.txtCapCommittente.AcceptsReturn = True
        Me.txtCapCommittente.AcceptsTab = True
        Me.txtCapCommittente.BackColor = System.Drawing.Color.AliceBlue
        Me.txtCapCommittente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCapCommittente.Location = New System.Drawing.Point(837, 5)
        Me.txtCapCommittente.MaxLength = 5
        Me.txtCapCommittente.Name = "txtCapCommittente"
        Me.txtCapCommittente.Size = New System.Drawing.Size(50, 22)
        Me.txtCapCommittente.TabIndex = 11
        '
        'txtRagSocCommittente
        '
        Me.txtRagSocCommittente.BackColor = System.Drawing.Color.AliceBlue
        Me.txtRagSocCommittente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRagSocCommittente.Location = New System.Drawing.Point(136, 5)
        Me.txtRagSocCommittente.Name = "txtRagSocCommittente"
        Me.txtRagSocCommittente.Size = New System.Drawing.Size(293, 22)
        Me.txtRagSocCommittente.TabIndex = 8
        Me.txtRagSocCommittente.Text = "Come intestatario documento"
        '
        'txtProvCommittente
        '
        Me.txtProvCommittente.AcceptsReturn = True
        Me.txtProvCommittente.AcceptsTab = True
        Me.txtProvCommittente.BackColor = System.Drawing.Color.AliceBlue
        Me.txtProvCommittente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProvCommittente.Location = New System.Drawing.Point(889, 5)
        Me.txtProvCommittente.Name = "txtProvCommittente"
        Me.txtProvCommittente.Size = New System.Drawing.Size(45, 22)
        Me.txtProvCommittente.TabIndex = 12
        Me.txtProvCommittente.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(3, 171)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(123, 26)
        Me.Label59.TabIndex = 838
        Me.Label59.Text = "Dati del Compilatore / " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "          Luogo di carico:"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(47, 6)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(76, 13)
        Me.Label35.TabIndex = 837
        Me.Label35.Text = "Committente:"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtVettore
        '
        Me.txtVettore.BackColor = System.Drawing.Color.AliceBlue
        Me.txtVettore.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVettore.Location = New System.Drawing.Point(136, 30)
        Me.txtVettore.Name = "txtVettore"
        Me.txtVettore.Size = New System.Drawing.Size(293, 22)
        Me.txtVettore.TabIndex = 1
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(80, 30)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(47, 13)
        Me.Label34.TabIndex = 819
        Me.Label34.Text = "Vettore:"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 18)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Size = New System.Drawing.Size(956, 334)
        Me.ShapeContainer1.TabIndex = 880
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 27
        Me.LineShape1.X2 = 920
        Me.LineShape1.Y1 = 7
        Me.LineShape1.Y2 = 7
        '
        'GroupBox10
        '
        Me.GroupBox10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox10.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox10.Controls.Add(Me.btnCalcolaNColli)
        Me.GroupBox10.Controls.Add(Me.btnCalcolaPeso)
        Me.GroupBox10.Controls.Add(Me.opzStampaSchedaTrasporto)
        Me.GroupBox10.Controls.Add(Me.btnOraAttuale)
        Me.GroupBox10.Controls.Add(Me.Label14)
        Me.GroupBox10.Controls.Add(Me.Label46)
        Me.GroupBox10.Controls.Add(Me.txtOraTrasporto)
        Me.GroupBox10.Controls.Add(Me.btnAMezzo)
        Me.GroupBox10.Controls.Add(Me.btnCausale)
        Me.GroupBox10.Controls.Add(Me.cmbAMezzo)
        Me.GroupBox10.Controls.Add(Me.Label24)
        Me.GroupBox10.Controls.Add(Me.btnAspetto)
        Me.GroupBox10.Controls.Add(Me.Label36)
        Me.GroupBox10.Controls.Add(Me.cmbCausale)
        Me.GroupBox10.Controls.Add(Me.Label27)
        Me.GroupBox10.Controls.Add(Me.dteInizioTrasporto)
        Me.GroupBox10.Controls.Add(Me.cmbAspetto)
        Me.GroupBox10.Controls.Add(Me.cmbPorto)
        Me.GroupBox10.Controls.Add(Me.Label30)
        Me.GroupBox10.Controls.Add(Me.btnPorto)
        Me.GroupBox10.Controls.Add(Me.Label32)
        Me.GroupBox10.Controls.Add(Me.txtPeso)
        Me.GroupBox10.Controls.Add(Me.Label31)
        Me.GroupBox10.Controls.Add(Me.txtNumColli)
        Me.GroupBox10.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.GroupBox10.Location = New System.Drawing.Point(9, 5)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(1067, 111)
        Me.GroupBox10.TabIndex = 0
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Informazioni Spedizione"
        '
        'btnCalcolaNColli
        '
        Me.btnCalcolaNColli.AutoSize = True
        Me.btnCalcolaNColli.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCalcolaNColli.Location = New System.Drawing.Point(625, 67)
        Me.btnCalcolaNColli.Name = "btnCalcolaNColli"
        Me.btnCalcolaNColli.Size = New System.Drawing.Size(44, 13)
        Me.btnCalcolaNColli.TabIndex = 822
        Me.btnCalcolaNColli.TabStop = True
        Me.btnCalcolaNColli.Text = "Calcola"
        Me.btnCalcolaNColli.Visible = False
        '
        'btnCalcolaPeso
        '
        Me.btnCalcolaPeso.AutoSize = True
        Me.btnCalcolaPeso.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCalcolaPeso.Location = New System.Drawing.Point(731, 67)
        Me.btnCalcolaPeso.Name = "btnCalcolaPeso"
        Me.btnCalcolaPeso.Size = New System.Drawing.Size(44, 13)
        Me.btnCalcolaPeso.TabIndex = 821
        Me.btnCalcolaPeso.TabStop = True
        Me.btnCalcolaPeso.Text = "Calcola"
        '
        'opzStampaSchedaTrasporto
        '
        Me.opzStampaSchedaTrasporto.AutoSize = True
        Me.opzStampaSchedaTrasporto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzStampaSchedaTrasporto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzStampaSchedaTrasporto.Location = New System.Drawing.Point(779, 91)
        Me.opzStampaSchedaTrasporto.Name = "opzStampaSchedaTrasporto"
        Me.opzStampaSchedaTrasporto.Size = New System.Drawing.Size(198, 17)
        Me.opzStampaSchedaTrasporto.TabIndex = 817
        Me.opzStampaSchedaTrasporto.Text = "Abilita e stampa scheda trasporto"
        Me.opzStampaSchedaTrasporto.UseVisualStyleBackColor = True
        '
        'btnOraAttuale
        '
        Me.btnOraAttuale.BackColor = System.Drawing.Color.GhostWhite
        Me.btnOraAttuale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOraAttuale.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOraAttuale.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOraAttuale.Image = My.Resources.Resources.w10_clock_settings_25px
        Me.btnOraAttuale.Location = New System.Drawing.Point(839, 37)
        Me.btnOraAttuale.Name = "btnOraAttuale"
        Me.btnOraAttuale.Size = New System.Drawing.Size(30, 30)
        Me.btnOraAttuale.TabIndex = 509
        Me.btnOraAttuale.TabStop = False
        Me.btnOraAttuale.UseVisualStyleBackColor = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(19, 65)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(37, 15)
        Me.Label14.TabIndex = 508
        Me.Label14.Text = "Porto"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(754, 26)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(26, 13)
        Me.Label46.TabIndex = 501
        Me.Label46.Text = "Ora"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtOraTrasporto
        '
        Me.txtOraTrasporto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOraTrasporto.Location = New System.Drawing.Point(750, 41)
        Me.txtOraTrasporto.Name = "txtOraTrasporto"
        Me.txtOraTrasporto.Size = New System.Drawing.Size(87, 22)
        Me.txtOraTrasporto.TabIndex = 488
        '
        'btnAMezzo
        '
        Me.btnAMezzo.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAMezzo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAMezzo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAMezzo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAMezzo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAMezzo.Image = My.Resources.Resources.w10_search_25px
        Me.btnAMezzo.Location = New System.Drawing.Point(232, 34)
        Me.btnAMezzo.Name = "btnAMezzo"
        Me.btnAMezzo.Size = New System.Drawing.Size(30, 30)
        Me.btnAMezzo.TabIndex = 502
        Me.btnAMezzo.TabStop = False
        Me.btnAMezzo.UseVisualStyleBackColor = False
        '
        'btnCausale
        '
        Me.btnCausale.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCausale.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCausale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCausale.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCausale.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCausale.Image = My.Resources.Resources.w10_search_25px
        Me.btnCausale.Location = New System.Drawing.Point(521, 34)
        Me.btnCausale.Name = "btnCausale"
        Me.btnCausale.Size = New System.Drawing.Size(30, 30)
        Me.btnCausale.TabIndex = 503
        Me.btnCausale.TabStop = False
        Me.btnCausale.UseVisualStyleBackColor = False
        '
        'cmbAMezzo
        '
        Me.cmbAMezzo.DisplayMember = "Descrizione"
        Me.cmbAMezzo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAMezzo.FormattingEnabled = True
        Me.cmbAMezzo.Location = New System.Drawing.Point(18, 38)
        Me.cmbAMezzo.Name = "cmbAMezzo"
        Me.cmbAMezzo.Size = New System.Drawing.Size(211, 21)
        Me.cmbAMezzo.TabIndex = 485
        Me.cmbAMezzo.ValueMember = "IDAmezzo"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(19, 22)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(117, 13)
        Me.Label24.TabIndex = 499
        Me.Label24.Text = "Spedizione a mezzo..."
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btnAspetto
        '
        Me.btnAspetto.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAspetto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAspetto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAspetto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAspetto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAspetto.Image = My.Resources.Resources.w10_search_25px
        Me.btnAspetto.Location = New System.Drawing.Point(521, 77)
        Me.btnAspetto.Name = "btnAspetto"
        Me.btnAspetto.Size = New System.Drawing.Size(30, 30)
        Me.btnAspetto.TabIndex = 506
        Me.btnAspetto.TabStop = False
        Me.btnAspetto.UseVisualStyleBackColor = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(579, 24)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(116, 13)
        Me.Label36.TabIndex = 498
        Me.Label36.Text = "Data  inizio trasporto"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmbCausale
        '
        Me.cmbCausale.DisplayMember = "CausaleTrasporto"
        Me.cmbCausale.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCausale.FormattingEnabled = True
        Me.cmbCausale.Location = New System.Drawing.Point(306, 38)
        Me.cmbCausale.Name = "cmbCausale"
        Me.cmbCausale.Size = New System.Drawing.Size(212, 21)
        Me.cmbCausale.TabIndex = 486
        Me.cmbCausale.ValueMember = "IDCausale"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(304, 22)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(98, 13)
        Me.Label27.TabIndex = 500
        Me.Label27.Text = "Causale Trasporto"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'dteInizioTrasporto
        '
        Me.dteInizioTrasporto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dteInizioTrasporto.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteInizioTrasporto.Location = New System.Drawing.Point(576, 41)
        Me.dteInizioTrasporto.Name = "dteInizioTrasporto"
        Me.dteInizioTrasporto.Size = New System.Drawing.Size(140, 22)
        Me.dteInizioTrasporto.TabIndex = 487
        '
        'cmbAspetto
        '
        Me.cmbAspetto.DisplayMember = "AspettoBeni"
        Me.cmbAspetto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAspetto.FormattingEnabled = True
        Me.cmbAspetto.Location = New System.Drawing.Point(307, 81)
        Me.cmbAspetto.Name = "cmbAspetto"
        Me.cmbAspetto.Size = New System.Drawing.Size(211, 21)
        Me.cmbAspetto.TabIndex = 491
        Me.cmbAspetto.ValueMember = "IDAspettoBeni"
        '
        'cmbPorto
        '
        Me.cmbPorto.DisplayMember = "Descrizione"
        Me.cmbPorto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPorto.FormattingEnabled = True
        Me.cmbPorto.Location = New System.Drawing.Point(18, 81)
        Me.cmbPorto.Name = "cmbPorto"
        Me.cmbPorto.Size = New System.Drawing.Size(211, 21)
        Me.cmbPorto.TabIndex = 489
        Me.cmbPorto.ValueMember = "IDPorto"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(304, 65)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(80, 13)
        Me.Label30.TabIndex = 494
        Me.Label30.Text = "Aspetto colli..."
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btnPorto
        '
        Me.btnPorto.BackColor = System.Drawing.Color.GhostWhite
        Me.btnPorto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPorto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPorto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPorto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPorto.Image = My.Resources.Resources.w10_search_25px
        Me.btnPorto.Location = New System.Drawing.Point(232, 77)
        Me.btnPorto.Name = "btnPorto"
        Me.btnPorto.Size = New System.Drawing.Size(30, 30)
        Me.btnPorto.TabIndex = 504
        Me.btnPorto.TabStop = False
        Me.btnPorto.UseVisualStyleBackColor = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(687, 65)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(31, 13)
        Me.Label32.TabIndex = 496
        Me.Label32.Text = "Peso"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtPeso
        '
        Me.txtPeso.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPeso.Location = New System.Drawing.Point(683, 81)
        Me.txtPeso.Name = "txtPeso"
        Me.txtPeso.Size = New System.Drawing.Size(87, 22)
        Me.txtPeso.TabIndex = 493
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(574, 65)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(44, 13)
        Me.Label31.TabIndex = 495
        Me.Label31.Text = "N. Colli"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtNumColli
        '
        Me.txtNumColli.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumColli.Location = New System.Drawing.Point(574, 81)
        Me.txtNumColli.Name = "txtNumColli"
        Me.txtNumColli.Size = New System.Drawing.Size(93, 22)
        Me.txtNumColli.TabIndex = 492
        '
        'TabPageAllegati
        '
        Me.TabPageAllegati.BackColor = System.Drawing.Color.GhostWhite
        Me.TabPageAllegati.Controls.Add(Me.Panel9)
        Me.TabPageAllegati.Controls.Add(Me.Panel6)
        Me.TabPageAllegati.Location = New System.Drawing.Point(4, 22)
        Me.TabPageAllegati.Name = "TabPageAllegati"
        Me.TabPageAllegati.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageAllegati.Size = New System.Drawing.Size(1098, 479)
        Me.TabPageAllegati.TabIndex = 7
        Me.TabPageAllegati.Text = "Allegati"
        '
        'Panel9
        '
        Me.Panel9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel9.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel9.Controls.Add(Me.btnInsAllegato)
        Me.Panel9.Controls.Add(Me.btnDelAllegato)
        Me.Panel9.Controls.Add(Me.lnk_ApriCartellaPredef)
        Me.Panel9.Controls.Add(Me.btnAcquisisci)
        Me.Panel9.Controls.Add(Me.lnk_visPathPredefinito)
        Me.Panel9.Controls.Add(Me.btnApriAllegato)
        Me.Panel9.Controls.Add(Me.btnVIsPercorso)
        Me.Panel9.Location = New System.Drawing.Point(9, 427)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(1077, 47)
        Me.Panel9.TabIndex = 1
        '
        'btnInsAllegato
        '
        Me.btnInsAllegato.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnInsAllegato.BackColor = System.Drawing.Color.GhostWhite
        Me.btnInsAllegato.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnInsAllegato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInsAllegato.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInsAllegato.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInsAllegato.ForeColor = System.Drawing.Color.Black
        Me.btnInsAllegato.Image = My.Resources.Resources.w10import_32px
        Me.btnInsAllegato.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInsAllegato.Location = New System.Drawing.Point(10, 5)
        Me.btnInsAllegato.Name = "btnInsAllegato"
        Me.btnInsAllegato.Size = New System.Drawing.Size(110, 36)
        Me.btnInsAllegato.TabIndex = 24
        Me.btnInsAllegato.Text = "Importa"
        Me.btnInsAllegato.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnInsAllegato.UseVisualStyleBackColor = False
        '
        'btnDelAllegato
        '
        Me.btnDelAllegato.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDelAllegato.BackColor = System.Drawing.Color.GhostWhite
        Me.btnDelAllegato.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDelAllegato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDelAllegato.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelAllegato.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelAllegato.ForeColor = System.Drawing.Color.Black
        Me.btnDelAllegato.Image = My.Resources.Resources.w10_cancel_32px
        Me.btnDelAllegato.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelAllegato.Location = New System.Drawing.Point(133, 5)
        Me.btnDelAllegato.Name = "btnDelAllegato"
        Me.btnDelAllegato.Size = New System.Drawing.Size(110, 36)
        Me.btnDelAllegato.TabIndex = 25
        Me.btnDelAllegato.Text = "    Elimina"
        Me.btnDelAllegato.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDelAllegato.UseVisualStyleBackColor = False
        '
        'lnk_ApriCartellaPredef
        '
        Me.lnk_ApriCartellaPredef.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnk_ApriCartellaPredef.AutoSize = True
        Me.lnk_ApriCartellaPredef.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnk_ApriCartellaPredef.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnk_ApriCartellaPredef.Location = New System.Drawing.Point(952, 15)
        Me.lnk_ApriCartellaPredef.Name = "lnk_ApriCartellaPredef"
        Me.lnk_ApriCartellaPredef.Size = New System.Drawing.Size(80, 17)
        Me.lnk_ApriCartellaPredef.TabIndex = 722
        Me.lnk_ApriCartellaPredef.TabStop = True
        Me.lnk_ApriCartellaPredef.Text = "Apri Cartella"
        '
        'btnAcquisisci
        '
        Me.btnAcquisisci.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAcquisisci.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAcquisisci.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAcquisisci.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAcquisisci.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAcquisisci.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAcquisisci.ForeColor = System.Drawing.Color.Black
        Me.btnAcquisisci.Image = My.Resources.Resources.w10_scanner_32px
        Me.btnAcquisisci.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAcquisisci.Location = New System.Drawing.Point(502, 5)
        Me.btnAcquisisci.Name = "btnAcquisisci"
        Me.btnAcquisisci.Size = New System.Drawing.Size(110, 36)
        Me.btnAcquisisci.TabIndex = 706
        Me.btnAcquisisci.Text = "Acquisisci"
        Me.btnAcquisisci.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAcquisisci.UseVisualStyleBackColor = False
        '
        'lnk_visPathPredefinito
        '
        Me.lnk_visPathPredefinito.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnk_visPathPredefinito.AutoSize = True
        Me.lnk_visPathPredefinito.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnk_visPathPredefinito.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnk_visPathPredefinito.Location = New System.Drawing.Point(743, 15)
        Me.lnk_visPathPredefinito.Name = "lnk_visPathPredefinito"
        Me.lnk_visPathPredefinito.Size = New System.Drawing.Size(194, 17)
        Me.lnk_visPathPredefinito.TabIndex = 721
        Me.lnk_visPathPredefinito.TabStop = True
        Me.lnk_visPathPredefinito.Text = "Visualizza \ Modifica percorso..."
        '
        'btnApriAllegato
        '
        Me.btnApriAllegato.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnApriAllegato.BackColor = System.Drawing.Color.GhostWhite
        Me.btnApriAllegato.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnApriAllegato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnApriAllegato.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnApriAllegato.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApriAllegato.ForeColor = System.Drawing.Color.Black
        Me.btnApriAllegato.Image = My.Resources.Resources.w10_viewallegato32
        Me.btnApriAllegato.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnApriAllegato.Location = New System.Drawing.Point(256, 5)
        Me.btnApriAllegato.Name = "btnApriAllegato"
        Me.btnApriAllegato.Size = New System.Drawing.Size(110, 36)
        Me.btnApriAllegato.TabIndex = 717
        Me.btnApriAllegato.Text = "Visualizza"
        Me.btnApriAllegato.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnApriAllegato.UseVisualStyleBackColor = False
        '
        'btnVIsPercorso
        '
        Me.btnVIsPercorso.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnVIsPercorso.BackColor = System.Drawing.Color.GhostWhite
        Me.btnVIsPercorso.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnVIsPercorso.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnVIsPercorso.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVIsPercorso.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVIsPercorso.ForeColor = System.Drawing.Color.Black
        Me.btnVIsPercorso.Image = My.Resources.Resources.w10_opened_folder_32px
        Me.btnVIsPercorso.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVIsPercorso.Location = New System.Drawing.Point(379, 5)
        Me.btnVIsPercorso.Name = "btnVIsPercorso"
        Me.btnVIsPercorso.Size = New System.Drawing.Size(110, 36)
        Me.btnVIsPercorso.TabIndex = 27
        Me.btnVIsPercorso.Text = "Cartella File"
        Me.btnVIsPercorso.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnVIsPercorso.UseVisualStyleBackColor = False
        '
        'Panel6
        '
        Me.Panel6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel6.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel6.Controls.Add(Me.SplitContainer2)
        Me.Panel6.Location = New System.Drawing.Point(9, 7)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1077, 414)
        Me.Panel6.TabIndex = 0
        '
        'SplitContainer2
        '
        Me.SplitContainer2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer2.Panel1.Controls.Add(Me.dgFileAllegati)
        Me.SplitContainer2.Panel2.Controls.Add(Me.PictureBox1)
        Me.SplitContainer2.Panel2.Controls.Add(Me.WebBrowser1)
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Size = New System.Drawing.Size(1077, 414)
        Me.SplitContainer2.SplitterDistance = 695
        Me.SplitContainer2.TabIndex = 0
        '
        'dgFileAllegati
        '
        Me.dgFileAllegati.AllowUserToAddRows = False
        Me.dgFileAllegati.AllowUserToDeleteRows = False
        Me.dgFileAllegati.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgFileAllegati.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgFileAllegati.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_IDallegato, Me.col_Percorso, Me.col_NomeFile, Me.col_NomeTabella, Me.col_IDTabella, Me.col_ExpInFattPA})
        Me.dgFileAllegati.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgFileAllegati.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgFileAllegati.Location = New System.Drawing.Point(0, 0)
        Me.dgFileAllegati.Name = "dgFileAllegati"
        Me.dgFileAllegati.ReadOnly = True
        DataGridViewCellStyle901.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle901.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle901.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle901.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle901.SelectionBackColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle901.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle901.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgFileAllegati.RowHeadersDefaultCellStyle = DataGridViewCellStyle901
        Me.dgFileAllegati.RowHeadersVisible = False
        Me.dgFileAllegati.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgFileAllegati.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dgFileAllegati.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgFileAllegati.Size = New System.Drawing.Size(691, 390)
        Me.dgFileAllegati.TabIndex = 1
        '
        'col_IDallegato
        '
        Me.col_IDallegato.HeaderText = "ID"
        Me.col_IDallegato.Name = "col_IDallegato"
        Me.col_IDallegato.ReadOnly = True
        Me.col_IDallegato.Visible = False
        Me.col_IDallegato.Width = 50
        '
        'col_Percorso
        '
        Me.col_Percorso.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.col_Percorso.HeaderText = "Percorso Cartella del File"
        Me.col_Percorso.Name = "col_Percorso"
        Me.col_Percorso.ReadOnly = True
        '
        'col_NomeFile
        '
        Me.col_NomeFile.HeaderText = "Nome File"
        Me.col_NomeFile.Name = "col_NomeFile"
        Me.col_NomeFile.ReadOnly = True
        Me.col_NomeFile.Width = 170
        '
        'col_NomeTabella
        '
        Me.col_NomeTabella.HeaderText = "Tabella"
        Me.col_NomeTabella.Name = "col_NomeTabella"
        Me.col_NomeTabella.ReadOnly = True
        Me.col_NomeTabella.Visible = False
        '
        'col_IDTabella
        '
        DataGridViewCellStyle902.NullValue = "0"
        Me.col_IDTabella.DefaultCellStyle = DataGridViewCellStyle902
        Me.col_IDTabella.HeaderText = "IDTabella"
        Me.col_IDTabella.Name = "col_IDTabella"
        Me.col_IDTabella.ReadOnly = True
        Me.col_IDTabella.Visible = False
        '
        'col_ExpInFattPA
        '
        Me.col_ExpInFattPA.HeaderText = "Esporta In Fattura Elettronica"
        Me.col_ExpInFattPA.MinimumWidth = 70
        Me.col_ExpInFattPA.Name = "col_ExpInFattPA"
        Me.col_ExpInFattPA.ReadOnly = True
        Me.col_ExpInFattPA.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.col_ExpInFattPA.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.col_ExpInFattPA.Visible = False
        Me.col_ExpInFattPA.Width = 75
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(374, 410)
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(362, 390)
        Me.WebBrowser1.TabIndex = 1
        '
        'TabOrdineLavoro
        '
        Me.TabOrdineLavoro.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TabOrdineLavoro.Controls.Add(Me.btnStampaOrdineLavoro)
        Me.TabOrdineLavoro.Controls.Add(Me.btnAnteprimaOrdineLavoro)
        Me.TabOrdineLavoro.Controls.Add(Me.Panel12)
        Me.TabOrdineLavoro.Controls.Add(Me.Label108)
        Me.TabOrdineLavoro.Controls.Add(Me.Label107)
        Me.TabOrdineLavoro.Controls.Add(Me.Label106)
        Me.TabOrdineLavoro.Controls.Add(Me.txtPreventivoSpesa)
        Me.TabOrdineLavoro.Controls.Add(Me.txtListaDanni)
        Me.TabOrdineLavoro.Controls.Add(Me.txtSegnalazioni)
        Me.TabOrdineLavoro.Controls.Add(Me.Label105)
        Me.TabOrdineLavoro.Controls.Add(Me.txtDescrizioneLavori)
        Me.TabOrdineLavoro.Controls.Add(Me.Panel4)
        Me.TabOrdineLavoro.Controls.Add(Me.Label104)
        Me.TabOrdineLavoro.Location = New System.Drawing.Point(4, 22)
        Me.TabOrdineLavoro.Name = "TabOrdineLavoro"
        Me.TabOrdineLavoro.Padding = New System.Windows.Forms.Padding(3)
        Me.TabOrdineLavoro.Size = New System.Drawing.Size(1098, 477)
        Me.TabOrdineLavoro.TabIndex = 8
        Me.TabOrdineLavoro.Text = "Ordine di Lavoro"
        '
        'btnStampaOrdineLavoro
        '
        Me.btnStampaOrdineLavoro.BackColor = System.Drawing.Color.GhostWhite
        Me.btnStampaOrdineLavoro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStampaOrdineLavoro.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStampaOrdineLavoro.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStampaOrdineLavoro.Location = New System.Drawing.Point(955, 412)
        Me.btnStampaOrdineLavoro.Name = "btnStampaOrdineLavoro"
        Me.btnStampaOrdineLavoro.Size = New System.Drawing.Size(135, 36)
        Me.btnStampaOrdineLavoro.TabIndex = 5
        Me.btnStampaOrdineLavoro.Text = "Stampa"
        Me.btnStampaOrdineLavoro.UseVisualStyleBackColor = True
        '
        'btnAnteprimaOrdineLavoro
        '
        Me.btnAnteprimaOrdineLavoro.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAnteprimaOrdineLavoro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAnteprimaOrdineLavoro.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnteprimaOrdineLavoro.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnteprimaOrdineLavoro.Location = New System.Drawing.Point(812, 412)
        Me.btnAnteprimaOrdineLavoro.Name = "btnAnteprimaOrdineLavoro"
        Me.btnAnteprimaOrdineLavoro.Size = New System.Drawing.Size(135, 36)
        Me.btnAnteprimaOrdineLavoro.TabIndex = 4
        Me.btnAnteprimaOrdineLavoro.Text = "Anteprima"
        Me.btnAnteprimaOrdineLavoro.UseVisualStyleBackColor = True
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel12.Location = New System.Drawing.Point(6, 400)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(1086, 2)
        Me.Panel12.TabIndex = 26
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.ForeColor = System.Drawing.Color.Black
        Me.Label108.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.Location = New System.Drawing.Point(556, 222)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(120, 13)
        Me.Label108.TabIndex = 25
        Me.Label108.Text = "Preventivo di spesa:"
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.ForeColor = System.Drawing.Color.Black
        Me.Label107.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.Location = New System.Drawing.Point(12, 222)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(120, 13)
        Me.Label107.TabIndex = 24
        Me.Label107.Text = "Lista danni:"
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.ForeColor = System.Drawing.Color.Black
        Me.Label106.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label106.Location = New System.Drawing.Point(556, 44)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(120, 13)
        Me.Label106.TabIndex = 23
        Me.Label106.Text = "Segnalazioni:"
        '
        'txtPreventivoSpesa
        '
        Me.txtPreventivoSpesa.BackColor = System.Drawing.Color.AliceBlue
        Me.txtPreventivoSpesa.Multiline = True
        Me.txtPreventivoSpesa.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPreventivoSpesa.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPreventivoSpesa.Location = New System.Drawing.Point(556, 238)
        Me.txtPreventivoSpesa.Name = "txtPreventivoSpesa"
        Me.txtPreventivoSpesa.Size = New System.Drawing.Size(530, 150)
        Me.txtPreventivoSpesa.TabIndex = 3
        '
        'txtListaDanni
        '
        Me.txtListaDanni.BackColor = System.Drawing.Color.AliceBlue
        Me.txtListaDanni.Multiline = True
        Me.txtListaDanni.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtListaDanni.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtListaDanni.Location = New System.Drawing.Point(12, 238)
        Me.txtListaDanni.Name = "txtListaDanni"
        Me.txtListaDanni.Size = New System.Drawing.Size(530, 150)
        Me.txtListaDanni.TabIndex = 2
        '
        'txtSegnalazioni
        '
        Me.txtSegnalazioni.BackColor = System.Drawing.Color.AliceBlue
        Me.txtSegnalazioni.Multiline = True
        Me.txtSegnalazioni.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSegnalazioni.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSegnalazioni.Location = New System.Drawing.Point(556, 60)
        Me.txtSegnalazioni.Name = "txtSegnalazioni"
        Me.txtSegnalazioni.Size = New System.Drawing.Size(530, 150)
        Me.txtSegnalazioni.TabIndex = 1
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.ForeColor = System.Drawing.Color.Black
        Me.Label105.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label105.Location = New System.Drawing.Point(12, 44)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(120, 13)
        Me.Label105.TabIndex = 22
        Me.Label105.Text = "Descrizione lavori:"
        '
        'txtDescrizioneLavori
        '
        Me.txtDescrizioneLavori.BackColor = System.Drawing.Color.AliceBlue
        Me.txtDescrizioneLavori.Multiline = True
        Me.txtDescrizioneLavori.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescrizioneLavori.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrizioneLavori.Location = New System.Drawing.Point(12, 60)
        Me.txtDescrizioneLavori.Name = "txtDescrizioneLavori"
        Me.txtDescrizioneLavori.Size = New System.Drawing.Size(530, 150)
        Me.txtDescrizioneLavori.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel4.Location = New System.Drawing.Point(6, 30)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1086, 2)
        Me.Panel4.TabIndex = 20
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label104.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label104.Location = New System.Drawing.Point(12, 10)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(200, 15)
        Me.Label104.TabIndex = 21
        Me.Label104.Text = "Ordine di lavoro / Scheda intervento"
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'ContextMenuNoPreviewDDT
        '
        Me.ContextMenuNoPreviewDDT.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuDDTSenzaPrezziNoPreview, Me.MnuDDTConPrezziNoPreview})
        Me.ContextMenuNoPreviewDDT.Name = "ContextMenuNoPreviewDDT"
        Me.ContextMenuNoPreviewDDT.Size = New System.Drawing.Size(221, 48)
        '
        'MnuDDTSenzaPrezziNoPreview
        '
        Me.MnuDDTSenzaPrezziNoPreview.Name = "MnuDDTSenzaPrezziNoPreview"
        Me.MnuDDTSenzaPrezziNoPreview.Size = New System.Drawing.Size(220, 22)
        Me.MnuDDTSenzaPrezziNoPreview.Text = "Stampa D.D.T. senza prezzi"
        '
        'MnuDDTConPrezziNoPreview
        '
        Me.MnuDDTConPrezziNoPreview.Name = "MnuDDTConPrezziNoPreview"
        Me.MnuDDTConPrezziNoPreview.Size = New System.Drawing.Size(220, 22)
        Me.MnuDDTConPrezziNoPreview.Text = "Stampa D.D.T. con prezzi"
        '
        'ContextMenuAnteprimaDDT
        '
        Me.ContextMenuAnteprimaDDT.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuDDTClassicoSenzaPrezzi, Me.MnuDDTConPrezzi})
        Me.ContextMenuAnteprimaDDT.Name = "ContextMenuAnteprimaDDT"
        Me.ContextMenuAnteprimaDDT.Size = New System.Drawing.Size(231, 48)
        '
        'MnuDDTClassicoSenzaPrezzi
        '
        Me.MnuDDTClassicoSenzaPrezzi.Name = "MnuDDTClassicoSenzaPrezzi"
        Me.MnuDDTClassicoSenzaPrezzi.Size = New System.Drawing.Size(230, 22)
        Me.MnuDDTClassicoSenzaPrezzi.Text = "Anteprima D.D.T. senza prezzi"
        '
        'MnuDDTConPrezzi
        '
        Me.MnuDDTConPrezzi.Name = "MnuDDTConPrezzi"
        Me.MnuDDTConPrezzi.Size = New System.Drawing.Size(230, 22)
        Me.MnuDDTConPrezzi.Text = "Anteprima D.D.T. con prezzi"
        '
        'ContextMenuAnteprimaPrev
        '
        Me.ContextMenuAnteprimaPrev.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuPrevSenzaPrezzi, Me.MnuPrevConPrezzi})
        Me.ContextMenuAnteprimaPrev.Name = "ContextMenuAnteprimaPrev"
        Me.ContextMenuAnteprimaPrev.Size = New System.Drawing.Size(251, 48)
        '
        'MnuPrevSenzaPrezzi
        '
        Me.MnuPrevSenzaPrezzi.Name = "MnuPrevSenzaPrezzi"
        Me.MnuPrevSenzaPrezzi.Size = New System.Drawing.Size(250, 22)
        Me.MnuPrevSenzaPrezzi.Text = "Anteprima preventivo senza prezzi"
        '
        'MnuPrevConPrezzi
        '
        Me.MnuPrevConPrezzi.Name = "MnuPrevConPrezzi"
        Me.MnuPrevConPrezzi.Size = New System.Drawing.Size(250, 22)
        Me.MnuPrevConPrezzi.Text = "Anteprima preventivo con prezzi"
        '
        'ContextMenuNoPreviewPrev
        '
        Me.ContextMenuNoPreviewPrev.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuPrevSenzaPrezziNoPreview, Me.MnuPrevConPrezziNoPreview})
        Me.ContextMenuNoPreviewPrev.Name = "ContextMenuNoPreviewPrev"
        Me.ContextMenuNoPreviewPrev.Size = New System.Drawing.Size(241, 48)
        '
        'MnuPrevSenzaPrezziNoPreview
        '
        Me.MnuPrevSenzaPrezziNoPreview.Name = "MnuPrevSenzaPrezziNoPreview"
        Me.MnuPrevSenzaPrezziNoPreview.Size = New System.Drawing.Size(240, 22)
        Me.MnuPrevSenzaPrezziNoPreview.Text = "Stampa preventivo senza prezzi"
        '
        'MnuPrevConPrezziNoPreview
        '
        Me.MnuPrevConPrezziNoPreview.Name = "MnuPrevConPrezziNoPreview"
        Me.MnuPrevConPrezziNoPreview.Size = New System.Drawing.Size(240, 22)
        Me.MnuPrevConPrezziNoPreview.Text = "Stampa preventivo con prezzi"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'MenuDettagli
        '
        Me.MenuDettagli.BackColor = System.Drawing.SystemColors.Info
        Me.MenuDettagli.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuInfo2, Me.ToolStripSeparator2, Me.MnuImpostaColonne, Me.MnuElimina, Me.MnuGiascenzaPerMagazzino, Me.MnuApriArticolo, Me.MnuSpostaRigaSu, Me.MnuSpostaRigaGiù})
        Me.MenuDettagli.Name = "ContextMenuStrip1"
        Me.MenuDettagli.Size = New System.Drawing.Size(234, 186)
        '
        'MnuInfo2
        '
        Me.MnuInfo2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.MnuInfo2.ForeColor = System.Drawing.Color.Crimson
        Me.MnuInfo2.Name = "MnuInfo2"
        Me.MnuInfo2.Size = New System.Drawing.Size(233, 22)
        Me.MnuInfo2.Text = "Articolo Selezionato:"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(245, 6)
        '
        'MnuImpostaColonne
        '
        Me.MnuImpostaColonne.Image = My.Resources.Resources.img_addColonne20x20
        Me.MnuImpostaColonne.Name = "MnuImpostaColonne"
        Me.MnuImpostaColonne.Size = New System.Drawing.Size(233, 22)
        Me.MnuImpostaColonne.Text = "Nascondi / Visualizza Colonne"
        '
        'MnuElimina
        '
        Me.MnuElimina.Image = My.Resources.Resources.img_del_in_dg
        Me.MnuElimina.Name = "MnuElimina"
        Me.MnuElimina.Size = New System.Drawing.Size(233, 22)
        Me.MnuElimina.Text = "Elimina"
        '
        'MnuGiascenzaPerMagazzino
        '
        Me.MnuGiascenzaPerMagazzino.Image = My.Resources.Resources.img_giacenza20x20
        Me.MnuGiascenzaPerMagazzino.Name = "MnuGiascenzaPerMagazzino"
        Me.MnuGiascenzaPerMagazzino.Size = New System.Drawing.Size(233, 22)
        Me.MnuGiascenzaPerMagazzino.Text = "Giacenza per magazzino"
        '
        'MnuApriArticolo
        '
        Me.MnuApriArticolo.Image = My.Resources.Resources.edita_InRiga
        Me.MnuApriArticolo.Name = "MnuApriArticolo"
        Me.MnuApriArticolo.Size = New System.Drawing.Size(233, 22)
        Me.MnuApriArticolo.Text = "Visualizza / Modifica Articolo"
        '
        'MnuSpostaRigaSu
        '
        Me.MnuSpostaRigaSu.Image = My.Resources.Resources.go_up_20x20
        Me.MnuSpostaRigaSu.Name = "MnuSpostaRigaSu"
        Me.MnuSpostaRigaSu.Size = New System.Drawing.Size(233, 22)
        Me.MnuSpostaRigaSu.Text = "Sposta Su"
        '
        'MnuSpostaRigaGiù
        '
        Me.MnuSpostaRigaGiù.Name = "MnuSpostaRigaGiù"
        Me.MnuSpostaRigaGiù.Size = New System.Drawing.Size(233, 22)
        Me.MnuSpostaRigaGiù.Text = "Sposta Giù"
        '
        'TimerSottoscorta
        '
        Me.TimerSottoscorta.Interval = 500
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.HeaderText = "Storico"
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.Width = 40
        '
        'TabMagazziniBindingSource
        '
        Me.TabMagazziniBindingSource.DataSource = Me.DataSet1
        '
        'TabTipoContoBindingSource
        '
        Me.TabTipoContoBindingSource.DataSource = Me.DataSet1
        '
        'TabellaCodiciIvaBindingSource
        '
        Me.TabellaCodiciIvaBindingSource.DataMember = "TabellaCodiciIva"
        Me.TabellaCodiciIvaBindingSource.DataSource = Me.DataSet1
        '
        'TabcalcPesoBindingSource
        '
        Me.TabcalcPesoBindingSource.DataSource = Me.DataSet1
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle903.NullValue = "0"
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle903
        Me.DataGridViewTextBoxColumn1.HeaderText = "IDRiga"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Visible = false
        Me.DataGridViewTextBoxColumn1.Width = 50
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "IDDocumento"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Visible = false
        Me.DataGridViewTextBoxColumn2.Width = 50
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Num. Doc."
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Visible = false
        Me.DataGridViewTextBoxColumn3.Width = 80
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle904.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle904.ForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle904
        Me.DataGridViewTextBoxColumn4.HeaderText = "Cod. Art."
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Visible = false
        Me.DataGridViewTextBoxColumn4.Width = 80
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle905.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle905.ForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle905
        Me.DataGridViewTextBoxColumn5.HeaderText = "Categoria"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Visible = false
        Me.DataGridViewTextBoxColumn5.Width = 80
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Descrizione"
        Me.DataGridViewTextBoxColumn6.MinimumWidth = 100
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = true
        Me.DataGridViewTextBoxColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn6.Visible = false
        Me.DataGridViewTextBoxColumn6.Width = 260
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "UM"
        Me.DataGridViewTextBoxColumn7.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn7.MinimumWidth = 100
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = true
        Me.DataGridViewTextBoxColumn7.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn7.Width = 260
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "N.Colli"
        Me.DataGridViewTextBoxColumn8.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn8.MinimumWidth = 100
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = true
        Me.DataGridViewTextBoxColumn8.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn8.Visible = false
        Me.DataGridViewTextBoxColumn8.Width = 260
        '
        'DataGridViewTextBoxColumn9
        '
        DataGridViewCellStyle906.NullValue = "0"
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle906
        Me.DataGridViewTextBoxColumn9.HeaderText = "Q.tà"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = true
        Me.DataGridViewTextBoxColumn9.Visible = false
        Me.DataGridViewTextBoxColumn9.Width = 50
        '
        'DataGridViewTextBoxColumn10
        '
        DataGridViewCellStyle907.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle907.NullValue = "0"
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle907
        Me.DataGridViewTextBoxColumn10.HeaderText = "IDListino"
        Me.DataGridViewTextBoxColumn10.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = true
        Me.DataGridViewTextBoxColumn10.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn10.Visible = false
        Me.DataGridViewTextBoxColumn10.Width = 80
        '
        'DataGridViewTextBoxColumn11
        '
        DataGridViewCellStyle908.Format = "N4"
        DataGridViewCellStyle908.NullValue = "0"
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle908
        Me.DataGridViewTextBoxColumn11.HeaderText = "Prz. Unit. iva escl.(campo nascosto)"
        Me.DataGridViewTextBoxColumn11.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = true
        Me.DataGridViewTextBoxColumn11.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn11.Visible = false
        Me.DataGridViewTextBoxColumn11.Width = 80
        '
        'DataGridViewTextBoxColumn12
        '
        DataGridViewCellStyle909.Format = "N2"
        DataGridViewCellStyle909.NullValue = "0"
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle909
        Me.DataGridViewTextBoxColumn12.HeaderText = "Prz. Listino Costruttore iva escl."
        Me.DataGridViewTextBoxColumn12.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = true
        Me.DataGridViewTextBoxColumn12.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn12.Visible = false
        Me.DataGridViewTextBoxColumn12.Width = 120
    End Sub
End Class
