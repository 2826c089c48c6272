<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class VBTouch_Screen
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

    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnAggiornaDatiAnagrafici As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnCancVeicoliAss As System.Windows.Forms.Button
    Friend WithEvents btnVeicolo As System.Windows.Forms.Button
    Friend WithEvents btnTornaSchedaPulsanti As System.Windows.Forms.Button
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents btnAcconto As System.Windows.Forms.Button
    Friend WithEvents btnAggiungiPagamento As System.Windows.Forms.Button
    Friend WithEvents btnEliminaPagamento As System.Windows.Forms.Button
    Friend WithEvents btnModificaPagamento As System.Windows.Forms.Button
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents btnInsModPagDaElenco As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents btnEscludiSelezionato As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents dgDocInclusi As System.Windows.Forms.DataGridView
    Friend WithEvents IDRifDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDDocIncl As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDTipoDocIncl As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RagioneSociale As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescrizioneDocumento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumDocIncluso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataDocIncluso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDClienteDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDTipoDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImportoIvato_ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Elimina As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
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
End Class

Partial Class VBTouch_Screen
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim DataGridViewCellStyle901 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle902 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle903 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle904 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle905 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle906 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle907 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle908 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle909 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle910 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle911 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtPrezzo.Size = New System.Drawing.Size(15, 22)
        Me.txtPrezzo.TabIndex = 926
        Me.txtPrezzo.Visible = False
        '
        'txtIDTipologiaSoggetto
        '
        txtIDTipologiaSoggetto.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDTipologiaSoggetto.Location = New System.Drawing.Point(258, 130)
        txtIDTipologiaSoggetto.Name = "txtIDTipologiaSoggetto"
        Me.txtIDTipologiaSoggetto.Size = New System.Drawing.Size(15, 22)
        txtIDTipologiaSoggetto.TabIndex = 688
        Me.txtIDTipologiaSoggetto.Visible = False
        '
        'txtModelloAuto
        '
        Me.txtModelloAuto.AcceptsReturn = True
        Me.txtModelloAuto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtModelloAuto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtModelloAuto.Location = New System.Drawing.Point(181, 23)
        Me.txtModelloAuto.Name = "txtModelloAuto"
        Me.txtModelloAuto.Size = New System.Drawing.Size(180, 22)
        Me.txtModelloAuto.TabIndex = 618
        '
        'txtTipoContatto
        '
        txtTipoContatto.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.txtTipoContatto.Location = New System.Drawing.Point(282, 130)
        txtTipoContatto.Name = "txtTipoContatto"
        Me.txtTipoContatto.Size = New System.Drawing.Size(15, 22)
        txtTipoContatto.TabIndex = 501
        Me.txtTipoContatto.Visible = False
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.BackColor = System.Drawing.Color.Transparent
        Me.Label93.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.Location = New System.Drawing.Point(181, 7)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(120, 13)
        Me.Label93.TabIndex = 932
        Me.Label93.Text = "MODELLO AUTO/AUTOMEZZO"
        '
        'txtIDVeicoloCliente
        '
        Me.txtIDVeicoloCliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDVeicoloCliente.Location = New System.Drawing.Point(306, 130)
        Me.txtIDVeicoloCliente.Name = "txtIDVeicoloCliente"
        Me.txtIDVeicoloCliente.ReadOnly = True
        Me.txtIDVeicoloCliente.Size = New System.Drawing.Size(15, 22)
        Me.txtIDVeicoloCliente.TabIndex = 627
        Me.txtIDVeicoloCliente.TabStop = False
        Me.txtIDVeicoloCliente.Visible = False
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.BackColor = System.Drawing.Color.Transparent
        Me.Label71.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(6, 7)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(35, 13)
        Me.Label71.TabIndex = 931
        Me.Label71.Text = "MARCA"
        '
        'txtKMPercorsi
        '
        Me.txtKMPercorsi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKMPercorsi.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKMPercorsi.Location = New System.Drawing.Point(181, 66)
        Me.txtKMPercorsi.Name = "txtKMPercorsi"
        Me.txtKMPercorsi.Size = New System.Drawing.Size(100, 22)
        Me.txtKMPercorsi.TabIndex = 621
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(181, 50)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(65, 13)
        Me.Label27.TabIndex = 935
        Me.Label27.Text = "KM PERCORSI"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(6, 50)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(40, 13)
        Me.Label25.TabIndex = 934
        Me.Label25.Text = "TELAIO"
        '
        'txtTelaio
        '
        Me.txtTelaio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTelaio.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelaio.Location = New System.Drawing.Point(6, 66)
        Me.txtTelaio.Name = "txtTelaio"
        Me.txtTelaio.Size = New System.Drawing.Size(169, 22)
        Me.txtTelaio.TabIndex = 620
        '
        'txtTarga
        '
        Me.txtTarga.AcceptsReturn = True
        Me.txtTarga.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTarga.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTarga.Location = New System.Drawing.Point(367, 23)
        Me.txtTarga.Name = "txtTarga"
        Me.txtTarga.Size = New System.Drawing.Size(120, 22)
        Me.txtTarga.TabIndex = 619
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.BackColor = System.Drawing.Color.Transparent
        Me.Label70.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(367, 7)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(35, 13)
        Me.Label70.TabIndex = 933
        Me.Label70.Text = "TARGA"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 100)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(130, 13)
        Me.Label8.TabIndex = 936
        Me.Label8.Text = "Dati veicolo del cliente"
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.BackColor = System.Drawing.Color.Transparent
        Me.Label95.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.Location = New System.Drawing.Point(525, 63)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(95, 13)
        Me.Label95.TabIndex = 937
        Me.Label95.Text = "Veicoli associati"
        '
        'TabDatiPagamento
        '
        Me.TabDatiPagamento.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TabDatiPagamento.Controls.Add(Me.GroupBox5)
        Me.TabDatiPagamento.Controls.Add(Me.btnTornaSchedaPulsanti2)
        Me.TabDatiPagamento.Controls.Add(Me.panelInsScadenzeEPagamenti)
        Me.TabDatiPagamento.Controls.Add(Me.GroupBox2)
        Me.TabDatiPagamento.Controls.Add(Me.GroupBox8)
        Me.TabDatiPagamento.Location = New System.Drawing.Point(4, 25)
        Me.TabDatiPagamento.Name = "TabDatiPagamento"
        Me.TabDatiPagamento.Padding = New System.Windows.Forms.Padding(3)
        Me.TabDatiPagamento.Size = New System.Drawing.Size(669, 575)
        Me.TabDatiPagamento.TabIndex = 2
        Me.TabDatiPagamento.Text = "Pagamenti"
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox5.Controls.Add(Me.lblNotaRate)
        Me.GroupBox5.Controls.Add(Me.txtDaSaldare)
        Me.GroupBox5.Controls.Add(Me.lnkCancellaDataSaldo)
        Me.GroupBox5.Controls.Add(Me.txtAcconto)
        Me.GroupBox5.Controls.Add(Me.panInfoPagDoc)
        Me.GroupBox5.Controls.Add(Me.linkModDataSaldoDoc)
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Controls.Add(Me.Label43)
        Me.GroupBox5.Controls.Add(Me.txtTotImportoRate)
        Me.GroupBox5.Controls.Add(Me.txtDataSaldoDoc)
        Me.GroupBox5.Controls.Add(Me.Label23)
        Me.GroupBox5.Controls.Add(Me.txtSaldato)
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Controls.Add(Me.dgRatePagamenti)
        Me.GroupBox5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(657, 330)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.Text = "Scadenze e pagamenti"
        Me.GroupBox5.TabStop = False
        '
        'lblNotaRate
        '
        lblNotaRate.AutoSize = True
        lblNotaRate.Font = New Font("Segoe UI Semibold", 9.75!, FontStyle.Bold)
        lblNotaRate.ForeColor = Color.Blue
        Me.lblNotaRate.Location = New System.Drawing.Point(300, 292)
        lblNotaRate.Name = "lblNotaRate"
        lblNotaRate.Size = New Size(275, 17)
        lblNotaRate.TabIndex = 911
        lblNotaRate.Text = "Tot. rate è maggiore del Tot. del documento"
        Me.lblNotaRate.Visible = False
        '
        'btnTornaSchedaPulsanti2
        '
        Me.btnTornaSchedaPulsanti2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnTornaSchedaPulsanti2.BackColor = System.Drawing.Color.White
        Me.btnTornaSchedaPulsanti2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTornaSchedaPulsanti2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTornaSchedaPulsanti2.Image = My.Resources.Resources.w10_return_32px
        Me.btnTornaSchedaPulsanti2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTornaSchedaPulsanti2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnTornaSchedaPulsanti2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTornaSchedaPulsanti2.Location = New System.Drawing.Point(6, 523)
        Me.btnTornaSchedaPulsanti2.Name = "btnTornaSchedaPulsanti2"
        Me.btnTornaSchedaPulsanti2.Size = New System.Drawing.Size(144, 46)
        Me.btnTornaSchedaPulsanti2.TabIndex = 10
        Me.btnTornaSchedaPulsanti2.Text = "Scheda pulsanti"
        Me.btnTornaSchedaPulsanti2.UseVisualStyleBackColor = True
        '
        'txtDaSaldare
        '
        txtDaSaldare.Anchor = CType((AnchorStyles.Bottom Or AnchorStyles.Right), AnchorStyles)
        txtDaSaldare.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        txtDaSaldare.ForeColor = Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDaSaldare.Location = New System.Drawing.Point(218, 242)
        txtDaSaldare.Name = "txtDaSaldare"
        txtDaSaldare.ReadOnly = True
        Me.txtDaSaldare.Size = New System.Drawing.Size(100, 22)
        txtDaSaldare.TabIndex = 454
        txtDaSaldare.TextAlign = HorizontalAlignment.Right
        '
        'lnkCancellaDataSaldo
        '
        lnkCancellaDataSaldo.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Right), AnchorStyles)
        lnkCancellaDataSaldo.AutoSize = True
        lnkCancellaDataSaldo.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.lnkCancellaDataSaldo.Location = New System.Drawing.Point(200, 292)
        lnkCancellaDataSaldo.Name = "lnkCancellaDataSaldo"
        lnkCancellaDataSaldo.Size = New Size(48, 13)
        lnkCancellaDataSaldo.TabIndex = 662
        lnkCancellaDataSaldo.TabStop = True
        lnkCancellaDataSaldo.Text = "Cancella"
        '
        'txtAcconto
        '
        txtAcconto.Anchor = CType((AnchorStyles.Bottom Or AnchorStyles.Right), AnchorStyles)
        txtAcconto.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        txtAcconto.ForeColor = Color.Blue
        Me.txtAcconto.Location = New System.Drawing.Point(6, 242)
        txtAcconto.Name = "txtAcconto"
        txtAcconto.ReadOnly = True
        Me.txtAcconto.Size = New System.Drawing.Size(100, 22)
        txtAcconto.TabIndex = 664
        txtAcconto.TextAlign = HorizontalAlignment.Right
        '
        'panInfoPagDoc
        '
        panInfoPagDoc.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Right), AnchorStyles)
        panInfoPagDoc.BackColor = Color.LightSalmon
        panInfoPagDoc.BorderStyle = BorderStyle.FixedSingle
        Me.panInfoPagDoc.Controls.Add(Me.opzDocSaldato)
        Me.panInfoPagDoc.Controls.Add(Me.Label62)
        Me.panInfoPagDoc.Location = New System.Drawing.Point(432, 222)
        panInfoPagDoc.Name = "panInfoPagDoc"
        Me.panInfoPagDoc.Size = New System.Drawing.Size(219, 60)
        panInfoPagDoc.TabIndex = 651
        '
        'opzDocSaldato
        '
        opzDocSaldato.AutoSize = True
        opzDocSaldato.Cursor = Cursors.Hand
        opzDocSaldato.Enabled = False
        Me.opzDocSaldato.Location = New System.Drawing.Point(6, 24)
        opzDocSaldato.Name = "opzDocSaldato"
        opzDocSaldato.Size = New Size(65, 17)
        opzDocSaldato.TabIndex = 639
        opzDocSaldato.TabStop = False
        opzDocSaldato.Text = "Saldato"
        opzDocSaldato.UseVisualStyleBackColor = True
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.BackColor = System.Drawing.Color.Transparent
        Me.Label62.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(6, 4)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(110, 13)
        Me.Label62.TabIndex = 1
        Me.Label62.Text = "Stato Pagamento Doc."
        '
        'linkModDataSaldoDoc
        '
        linkModDataSaldoDoc.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Right), AnchorStyles)
        linkModDataSaldoDoc.AutoSize = True
        linkModDataSaldoDoc.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.linkModDataSaldoDoc.Location = New System.Drawing.Point(112, 292)
        linkModDataSaldoDoc.Name = "linkModDataSaldoDoc"
        linkModDataSaldoDoc.Size = New Size(49, 13)
        linkModDataSaldoDoc.TabIndex = 660
        linkModDataSaldoDoc.TabStop = True
        linkModDataSaldoDoc.Text = "Aggiorna"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 226)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 13)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "Tot. Acconto"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(6, 272)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(85, 13)
        Me.Label43.TabIndex = 24
        Me.Label43.Text = "Data Saldo Doc."
        '
        'txtTotImportoRate
        '
        txtTotImportoRate.Anchor = CType((AnchorStyles.Bottom Or AnchorStyles.Right), AnchorStyles)
        txtTotImportoRate.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        txtTotImportoRate.ForeColor = Color.Blue
        Me.txtTotImportoRate.Location = New System.Drawing.Point(324, 242)
        txtTotImportoRate.Name = "txtTotImportoRate"
        txtTotImportoRate.ReadOnly = True
        Me.txtTotImportoRate.Size = New System.Drawing.Size(100, 22)
        txtTotImportoRate.TabIndex = 912
        txtTotImportoRate.TextAlign = HorizontalAlignment.Right
        '
        'txtDataSaldoDoc
        '
        txtDataSaldoDoc.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Right), AnchorStyles)
        txtDataSaldoDoc.BackColor = SystemColors.Control
        txtDataSaldoDoc.Enabled = False
        txtDataSaldoDoc.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataSaldoDoc.Location = New System.Drawing.Point(6, 288)
        txtDataSaldoDoc.Mask = "00/00/0000"
        txtDataSaldoDoc.Name = "txtDataSaldoDoc"
        Me.txtDataSaldoDoc.Size = New System.Drawing.Size(100, 22)
        txtDataSaldoDoc.TabIndex = 658
        txtDataSaldoDoc.ValidatingType = GetType(Date)
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(324, 226)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(55, 13)
        Me.Label23.TabIndex = 23
        Me.Label23.Text = "Tot. Rate"
        '
        'txtSaldato
        '
        txtSaldato.Anchor = CType((AnchorStyles.Bottom Or AnchorStyles.Right), AnchorStyles)
        txtSaldato.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        txtSaldato.ForeColor = Color.Green
        Me.txtSaldato.Location = New System.Drawing.Point(112, 242)
        txtSaldato.Name = "txtSaldato"
        txtSaldato.ReadOnly = True
        Me.txtSaldato.Size = New System.Drawing.Size(100, 22)
        txtSaldato.TabIndex = 452
        txtSaldato.TextAlign = HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(218, 226)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 13)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = "Da Saldare"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(112, 226)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 13)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "Saldato"
        '
        'dgRatePagamenti
        '
        dgRatePagamenti.AllowUserToAddRows = False
        dgRatePagamenti.AllowUserToDeleteRows = False
        dgRatePagamenti.BackgroundColor = Color.WhiteSmoke
        dgRatePagamenti.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgRatePagamenti.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgIDPagamento, Me.dgIDDocumento, Me.dgIDModPagamento, Me.dgDataRata, Me.dgDataPagamento, Me.dgImportoRata, Me.dgTipoPagamento, Me.dgDescrizionePagamento, Me.dgAcconto, Me.dgSaldato, Me.dgEntrata, Me.dgUscita, Me.dgTipoDocumento, Me.dgDescrizioneDoc, Me.dgNumeroDocumento, Me.dgImportoDocumento, Me.dgIDAnagrafica, Me.dgIDFornitore, Me.dgRagSociale, Me.dgDataFattura, Me.dgAccreditoInConto, Me.dgTipoConto, Me.dgBloccato, Me.dgImportoSaldato, Me.dgImportoResiduo, Me.dgIDBancaNominativo, Me.dgIDBancaAzienda, Me.dgDescrBancaAzienda, Me.dgDescrbancaNominativo, Me.dgNote, Me.ColDataVersAssegni, Me.ColAssegnoIncassato, Me.colRibaEmessa})
        dgRatePagamenti.GridColor = Color.LightSteelBlue
        Me.dgRatePagamenti.Location = New System.Drawing.Point(6, 20)
        dgRatePagamenti.MultiSelect = False
        dgRatePagamenti.Name = "dgRatePagamenti"
        dgRatePagamenti.ReadOnly = True
        dgRatePagamenti.RowHeadersVisible = False
        dgRatePagamenti.RowHeadersWidth = 4
        DataGridViewCellStyle901.BackColor = Color.WhiteSmoke
        DataGridViewCellStyle901.SelectionBackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle901.SelectionForeColor = Color.Blue
        dgRatePagamenti.RowsDefaultCellStyle = DataGridViewCellStyle901
        dgRatePagamenti.RowTemplate.DefaultCellStyle.BackColor = Color.WhiteSmoke
        dgRatePagamenti.RowTemplate.DefaultCellStyle.SelectionBackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        dgRatePagamenti.RowTemplate.DefaultCellStyle.SelectionForeColor = Color.Blue
        dgRatePagamenti.RowTemplate.Height = 20
        dgRatePagamenti.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Me.dgRatePagamenti.Size = New System.Drawing.Size(645, 200)
        dgRatePagamenti.TabIndex = 482
        Me.dgRatePagamenti.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        'dgIDPagamento
        '
        dgIDPagamento.HeaderText = "IDPagamento"
        dgIDPagamento.Name = "dgIDPagamento"
        dgIDPagamento.ReadOnly = True
        dgIDPagamento.Visible = False
        '
        'dgIDDocumento
        '
        dgIDDocumento.HeaderText = "IDDocumento"
        dgIDDocumento.Name = "dgIDDocumento"
        dgIDDocumento.ReadOnly = True
        dgIDDocumento.Visible = False
        '
        'dgIDModPagamento
        '
        dgIDModPagamento.HeaderText = "IDModPagamento"
        dgIDModPagamento.Name = "dgIDModPagamento"
        dgIDModPagamento.ReadOnly = True
        dgIDModPagamento.Visible = False
        '
        'dgDataRata
        '
        DataGridViewCellStyle902.Format = "d"
        DataGridViewCellStyle902.NullValue = Nothing
        dgDataRata.DefaultCellStyle = DataGridViewCellStyle902
        dgDataRata.HeaderText = "Data Scad. Rata"
        dgDataRata.Name = "dgDataRata"
        dgDataRata.ReadOnly = True
        dgDataRata.SortMode = DataGridViewColumnSortMode.Programmatic
        dgDataRata.Width = 110
        '
        'dgDataPagamento
        '
        DataGridViewCellStyle903.Format = "d"
        DataGridViewCellStyle903.NullValue = Nothing
        dgDataPagamento.DefaultCellStyle = DataGridViewCellStyle903
        dgDataPagamento.HeaderText = "Data Pagamento"
        dgDataPagamento.Name = "dgDataPagamento"
        dgDataPagamento.ReadOnly = True
        dgDataPagamento.Width = 120
        '
        'dgImportoRata
        '
        DataGridViewCellStyle904.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle904.Format = "N2"
        DataGridViewCellStyle904.NullValue = "0"
        dgImportoRata.DefaultCellStyle = DataGridViewCellStyle904
        dgImportoRata.HeaderText = "Importo Rata"
        dgImportoRata.Name = "dgImportoRata"
        dgImportoRata.ReadOnly = True
        dgImportoRata.Width = 110
        '
        'dgTipoPagamento
        '
        dgTipoPagamento.HeaderText = "Tipo Pagamento"
        dgTipoPagamento.Name = "dgTipoPagamento"
        dgTipoPagamento.ReadOnly = True
        '
        'dgDescrizionePagamento
        '
        dgDescrizionePagamento.HeaderText = "Descrizione Pagamento"
        dgDescrizionePagamento.Name = "dgDescrizionePagamento"
        dgDescrizionePagamento.ReadOnly = True
        dgDescrizionePagamento.Visible = False
        dgDescrizionePagamento.Width = 150
        '
        'dgAcconto
        '
        dgAcconto.HeaderText = "Acconto"
        dgAcconto.Name = "dgAcconto"
        dgAcconto.ReadOnly = True
        dgAcconto.Resizable = DataGridViewTriState.[False]
        dgAcconto.Width = 60
        '
        'dgSaldato
        '
        dgSaldato.FalseValue = "False"
        dgSaldato.HeaderText = "Saldato"
        dgSaldato.Name = "dgSaldato"
        dgSaldato.ReadOnly = True
        dgSaldato.Resizable = DataGridViewTriState.[False]
        dgSaldato.TrueValue = "True"
        dgSaldato.Width = 60
        '
        'dgEntrata
        '
        dgEntrata.HeaderText = "Entrata"
        dgEntrata.Name = "dgEntrata"
        dgEntrata.ReadOnly = True
        dgEntrata.Resizable = DataGridViewTriState.[False]
        dgEntrata.Width = 60
        '
        'dgUscita
        '
        dgUscita.HeaderText = "Uscita"
        dgUscita.Name = "dgUscita"
        dgUscita.ReadOnly = True
        dgUscita.Resizable = DataGridViewTriState.[False]
        dgUscita.Width = 60
        '
        'dgTipoDocumento
        '
        dgTipoDocumento.HeaderText = "TipoDocumento"
        dgTipoDocumento.Name = "dgTipoDocumento"
        dgTipoDocumento.ReadOnly = True
        dgTipoDocumento.Visible = False
        '
        'dgDescrizioneDoc
        '
        dgDescrizioneDoc.HeaderText = "DescrizioneDoc"
        dgDescrizioneDoc.Name = "dgDescrizioneDoc"
        dgDescrizioneDoc.ReadOnly = True
        dgDescrizioneDoc.Visible = False
        dgDescrizioneDoc.Width = 150
        '
        'dgNumeroDocumento
        '
        dgNumeroDocumento.HeaderText = "NumeroDocumento"
        dgNumeroDocumento.Name = "dgNumeroDocumento"
        dgNumeroDocumento.ReadOnly = True
        dgNumeroDocumento.Visible = False
        '
        'dgImportoDocumento
        '
        DataGridViewCellStyle905.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle905.Format = "N2"
        DataGridViewCellStyle905.NullValue = Nothing
        dgImportoDocumento.DefaultCellStyle = DataGridViewCellStyle905
        dgImportoDocumento.HeaderText = "ImportoDocumento"
        dgImportoDocumento.Name = "dgImportoDocumento"
        dgImportoDocumento.ReadOnly = True
        dgImportoDocumento.Visible = False
        '
        'dgIDAnagrafica
        '
        dgIDAnagrafica.HeaderText = "IDAnagrafica"
        dgIDAnagrafica.Name = "dgIDAnagrafica"
        dgIDAnagrafica.ReadOnly = True
        dgIDAnagrafica.Visible = False
        '
        'dgIDFornitore
        '
        dgIDFornitore.HeaderText = "IDFornitore"
        dgIDFornitore.Name = "dgIDFornitore"
        dgIDFornitore.ReadOnly = True
        dgIDFornitore.Visible = False
        '
        'dgRagSociale
        '
        dgRagSociale.HeaderText = "RagSociale"
        dgRagSociale.Name = "dgRagSociale"
        dgRagSociale.ReadOnly = True
        dgRagSociale.Visible = False
        '
        'dgDataFattura
        '
        dgDataFattura.HeaderText = "DataFattura"
        dgDataFattura.Name = "dgDataFattura"
        dgDataFattura.ReadOnly = True
        dgDataFattura.Visible = False
        '
        'dgAccreditoInConto
        '
        dgAccreditoInConto.HeaderText = "Accredito In Conto"
        dgAccreditoInConto.Name = "dgAccreditoInConto"
        dgAccreditoInConto.ReadOnly = True
        dgAccreditoInConto.Resizable = DataGridViewTriState.[True]
        dgAccreditoInConto.Width = 110
        '
        'dgTipoConto
        '
        DataGridViewCellStyle906.NullValue = "0"
        dgTipoConto.DefaultCellStyle = DataGridViewCellStyle906
        dgTipoConto.HeaderText = "TipoConto"
        dgTipoConto.Name = "dgTipoConto"
        dgTipoConto.ReadOnly = True
        dgTipoConto.Visible = False
        '
        'dgBloccato
        '
        dgBloccato.HeaderText = "Bloccato"
        dgBloccato.Name = "dgBloccato"
        dgBloccato.ReadOnly = True
        dgBloccato.Visible = False
        '
        'dgImportoSaldato
        '
        DataGridViewCellStyle907.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle907.Format = "N2"
        DataGridViewCellStyle907.NullValue = "0"
        dgImportoSaldato.DefaultCellStyle = DataGridViewCellStyle907
        dgImportoSaldato.HeaderText = "Importo Saldato"
        dgImportoSaldato.Name = "dgImportoSaldato"
        dgImportoSaldato.ReadOnly = True
        dgImportoSaldato.Width = 120
        '
        'dgImportoResiduo
        '
        DataGridViewCellStyle908.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle908.Format = "N2"
        DataGridViewCellStyle908.NullValue = "0"
        dgImportoResiduo.DefaultCellStyle = DataGridViewCellStyle908
        dgImportoResiduo.HeaderText = "Imp. Rata Residuo"
        dgImportoResiduo.Name = "dgImportoResiduo"
        dgImportoResiduo.ReadOnly = True
        dgImportoResiduo.Visible = False
        '
        'dgIDBancaNominativo
        '
        dgIDBancaNominativo.HeaderText = "IDBancaNominativo"
        dgIDBancaNominativo.Name = "dgIDBancaNominativo"
        dgIDBancaNominativo.ReadOnly = True
        dgIDBancaNominativo.Visible = False
        '
        'dgIDBancaAzienda
        '
        dgIDBancaAzienda.HeaderText = "IDBancaAzienda"
        dgIDBancaAzienda.Name = "dgIDBancaAzienda"
        dgIDBancaAzienda.ReadOnly = True
        dgIDBancaAzienda.Visible = False
        '
        'dgDescrBancaAzienda
        '
        dgDescrBancaAzienda.HeaderText = "Dati Banca Ns. Azienda"
        dgDescrBancaAzienda.Name = "dgDescrBancaAzienda"
        dgDescrBancaAzienda.ReadOnly = True
        dgDescrBancaAzienda.Width = 200
        '
        'dgDescrbancaNominativo
        '
        dgDescrbancaNominativo.HeaderText = "Dati Banca Cliente"
        dgDescrbancaNominativo.Name = "dgDescrbancaNominativo"
        dgDescrbancaNominativo.ReadOnly = True
        dgDescrbancaNominativo.Width = 200
        '
        'dgNote
        '
        dgNote.HeaderText = "Note"
        dgNote.Name = "dgNote"
        dgNote.ReadOnly = True
        dgNote.Width = 300
        '
        'ColDataVersAssegni
        '
        ColDataVersAssegni.HeaderText = "Data versamento assegni"
        ColDataVersAssegni.Name = "ColDataVersAssegni"
        ColDataVersAssegni.ReadOnly = True
        '
        'ColAssegnoIncassato
        '
        ColAssegnoIncassato.HeaderText = "Assegno Incassato"
        ColAssegnoIncassato.Name = "ColAssegnoIncassato"
        ColAssegnoIncassato.ReadOnly = True
        '
        'colRibaEmessa
        '
        Me.colRibaEmessa.HeaderText = "Riba Emessa"
        Me.colRibaEmessa.Name = "colRibaEmessa"
        Me.colRibaEmessa.ReadOnly = True
        '
        'panelInsScadenzeEPagamenti
        '
        panelInsScadenzeEPagamenti.BackColor = SystemColors.ControlLight
        Me.panelInsScadenzeEPagamenti.Controls.Add(Me.btnAcconto)
        Me.panelInsScadenzeEPagamenti.Controls.Add(Me.btnAggiungiPagamento)
        Me.panelInsScadenzeEPagamenti.Controls.Add(Me.btnEliminaPagamento)
        Me.panelInsScadenzeEPagamenti.Controls.Add(Me.btnModificaPagamento)
        Me.panelInsScadenzeEPagamenti.Controls.Add(Me.txtTotImportoPagamento)
        panelInsScadenzeEPagamenti.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.panelInsScadenzeEPagamenti.Location = New System.Drawing.Point(6, 342)
        panelInsScadenzeEPagamenti.Name = "panelInsScadenzeEPagamenti"
        Me.panelInsScadenzeEPagamenti.Size = New System.Drawing.Size(657, 62)
        panelInsScadenzeEPagamenti.TabIndex = 493
        panelInsScadenzeEPagamenti.TabStop = False
        panelInsScadenzeEPagamenti.Text = "Inserimento Libero Scadenze e Pagamenti"
        '
        'btnAcconto
        '
        btnAcconto.Anchor = CType((AnchorStyles.Bottom Or AnchorStyles.Left), AnchorStyles)
        btnAcconto.BackColor = Color.GhostWhite
        btnAcconto.BackgroundImageLayout = ImageLayout.Stretch
        btnAcconto.Cursor = Cursors.Hand
        btnAcconto.FlatStyle = FlatStyle.Flat
        btnAcconto.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        btnAcconto.ForeColor = Color.Black
        btnAcconto.Image = My.Resources.Resources.w10_deposit_32px
        btnAcconto.ImageAlign = ContentAlignment.MiddleLeft
        Me.btnAcconto.Location = New System.Drawing.Point(6, 16)
        btnAcconto.Name = "btnAcconto"
        btnAcconto.Size = New Size(120, 40)
        btnAcconto.TabIndex = 456
        btnAcconto.Text = "Inserisci" & vbCrLf & "Acconto"
        btnAcconto.TextAlign = ContentAlignment.MiddleRight
        btnAcconto.UseVisualStyleBackColor = False
        '
        'btnAggiungiPagamento
        '
        btnAggiungiPagamento.Anchor = CType((AnchorStyles.Bottom Or AnchorStyles.Left), AnchorStyles)
        btnAggiungiPagamento.BackColor = Color.GhostWhite
        btnAggiungiPagamento.BackgroundImageLayout = ImageLayout.Stretch
        btnAggiungiPagamento.Cursor = Cursors.Hand
        btnAggiungiPagamento.FlatStyle = FlatStyle.Flat
        btnAggiungiPagamento.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        btnAggiungiPagamento.ForeColor = Color.Black
        btnAggiungiPagamento.Image = My.Resources.Resources.w10_time_limit_32px
        btnAggiungiPagamento.ImageAlign = ContentAlignment.MiddleLeft
        Me.btnAggiungiPagamento.Location = New System.Drawing.Point(126, 16)
        btnAggiungiPagamento.Name = "btnAggiungiPagamento"
        btnAggiungiPagamento.Size = New Size(120, 40)
        btnAggiungiPagamento.TabIndex = 453
        btnAggiungiPagamento.Text = "Aggiungi" & vbCrLf & "Scadenza"
        btnAggiungiPagamento.TextAlign = ContentAlignment.MiddleRight
        btnAggiungiPagamento.UseVisualStyleBackColor = False
        '
        'btnEliminaPagamento
        '
        btnEliminaPagamento.Anchor = CType((AnchorStyles.Bottom Or AnchorStyles.Left), AnchorStyles)
        btnEliminaPagamento.BackColor = Color.GhostWhite
        btnEliminaPagamento.BackgroundImageLayout = ImageLayout.Stretch
        btnEliminaPagamento.Cursor = Cursors.Hand
        btnEliminaPagamento.FlatStyle = FlatStyle.Flat
        btnEliminaPagamento.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        btnEliminaPagamento.ForeColor = Color.Black
        btnEliminaPagamento.Image = My.Resources.Resources.w10_cancel_32px
        btnEliminaPagamento.ImageAlign = ContentAlignment.MiddleLeft
        Me.btnEliminaPagamento.Location = New System.Drawing.Point(366, 16)
        btnEliminaPagamento.Name = "btnEliminaPagamento"
        btnEliminaPagamento.Size = New Size(120, 40)
        btnEliminaPagamento.TabIndex = 455
        btnEliminaPagamento.Text = "Elimina"
        btnEliminaPagamento.TextAlign = ContentAlignment.MiddleRight
        btnEliminaPagamento.UseVisualStyleBackColor = False
        '
        'btnModificaPagamento
        '
        btnModificaPagamento.Anchor = CType((AnchorStyles.Bottom Or AnchorStyles.Left), AnchorStyles)
        btnModificaPagamento.BackColor = Color.GhostWhite
        btnModificaPagamento.BackgroundImageLayout = ImageLayout.Stretch
        btnModificaPagamento.Cursor = Cursors.Hand
        btnModificaPagamento.FlatStyle = FlatStyle.Flat
        btnModificaPagamento.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        btnModificaPagamento.ForeColor = Color.Black
        btnModificaPagamento.Image = My.Resources.Resources.w10_edit_property_32px
        btnModificaPagamento.ImageAlign = ContentAlignment.MiddleLeft
        Me.btnModificaPagamento.Location = New System.Drawing.Point(246, 16)
        btnModificaPagamento.Name = "btnModificaPagamento"
        btnModificaPagamento.Size = New Size(120, 40)
        btnModificaPagamento.TabIndex = 454
        btnModificaPagamento.Text = "Modifica"
        btnModificaPagamento.TextAlign = ContentAlignment.MiddleRight
        btnModificaPagamento.UseVisualStyleBackColor = False
        '
        'txtTotImportoPagamento
        '
        Me.txtTotImportoPagamento.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotImportoPagamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotImportoPagamento.ForeColor = System.Drawing.Color.Blue
        Me.txtTotImportoPagamento.Location = New System.Drawing.Point(600, 24)
        Me.txtTotImportoPagamento.Name = "txtTotImportoPagamento"
        Me.txtTotImportoPagamento.Size = New System.Drawing.Size(35, 22)
        Me.txtTotImportoPagamento.TabIndex = 456
        Me.txtTotImportoPagamento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotImportoPagamento.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox2.Controls.Add(Me.lnkAssociaTasti)
        Me.GroupBox2.Controls.Add(Me.btnPagRapido4)
        Me.GroupBox2.Controls.Add(Me.btnPagRapido3)
        Me.GroupBox2.Controls.Add(Me.btnPagRapido2)
        Me.GroupBox2.Controls.Add(Me.btnPagRapido1)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(452, 408)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(211, 165)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.Text = "Pagamento rapido"
        Me.GroupBox2.TabStop = False
        '
        'lnkAssociaTasti
        '
        Me.lnkAssociaTasti.AutoSize = True
        Me.lnkAssociaTasti.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkAssociaTasti.Location = New System.Drawing.Point(8, 18)
        Me.lnkAssociaTasti.Name = "lnkAssociaTasti"
        Me.lnkAssociaTasti.Size = New System.Drawing.Size(120, 13)
        Me.lnkAssociaTasti.TabIndex = 0
        Me.lnkAssociaTasti.Text = "Associa tasti..."
        '
        'btnPagRapido4
        '
        Me.btnPagRapido4.BackColor = System.Drawing.Color.White
        Me.btnPagRapido4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPagRapido4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPagRapido4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPagRapido4.Location = New System.Drawing.Point(106, 114)
        Me.btnPagRapido4.Name = "btnPagRapido4"
        Me.btnPagRapido4.Size = New System.Drawing.Size(97, 44)
        Me.btnPagRapido4.TabIndex = 4
        Me.btnPagRapido4.Text = ". . . ."
        Me.btnPagRapido4.UseVisualStyleBackColor = True
        '
        'btnPagRapido3
        '
        Me.btnPagRapido3.BackColor = System.Drawing.Color.White
        Me.btnPagRapido3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPagRapido3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPagRapido3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPagRapido3.Location = New System.Drawing.Point(6, 114)
        Me.btnPagRapido3.Name = "btnPagRapido3"
        Me.btnPagRapido3.Size = New System.Drawing.Size(97, 44)
        Me.btnPagRapido3.TabIndex = 3
        Me.btnPagRapido3.Text = ". . . ."
        Me.btnPagRapido3.UseVisualStyleBackColor = True
        '
        'btnPagRapido2
        '
        Me.btnPagRapido2.BackColor = System.Drawing.Color.White
        Me.btnPagRapido2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPagRapido2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPagRapido2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPagRapido2.Location = New System.Drawing.Point(106, 66)
        Me.btnPagRapido2.Name = "btnPagRapido2"
        Me.btnPagRapido2.Size = New System.Drawing.Size(97, 44)
        Me.btnPagRapido2.TabIndex = 2
        Me.btnPagRapido2.Text = ". . . ."
        Me.btnPagRapido2.UseVisualStyleBackColor = True
        '
        'btnPagRapido1
        '
        Me.btnPagRapido1.BackColor = System.Drawing.Color.White
        Me.btnPagRapido1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPagRapido1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPagRapido1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPagRapido1.Location = New System.Drawing.Point(6, 66)
        Me.btnPagRapido1.Name = "btnPagRapido1"
        Me.btnPagRapido1.Size = New System.Drawing.Size(97, 44)
        Me.btnPagRapido1.TabIndex = 1
        Me.btnPagRapido1.Text = ". . . ."
        Me.btnPagRapido1.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox8.Controls.Add(Me.Label115)
        Me.GroupBox8.Controls.Add(Me.btnInsModPagDaElenco)
        Me.GroupBox8.Controls.Add(Me.txtBancaAzienda)
        Me.GroupBox8.Controls.Add(Me.txtIDBancaNs)
        Me.GroupBox8.Controls.Add(Me.btnBanca)
        Me.GroupBox8.Controls.Add(Me.lblBancaRifAzienda)
        Me.GroupBox8.Controls.Add(Me.Label33)
        Me.GroupBox8.Controls.Add(Me.btnPagamento)
        Me.GroupBox8.Controls.Add(Me.cmbPagamento)
        Me.GroupBox8.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(6, 410)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(440, 110)
        Me.GroupBox8.TabIndex = 2
        Me.GroupBox8.TabStop = False
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.ForeColor = System.Drawing.Color.DimGray
        Me.Label115.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label115.Location = New System.Drawing.Point(200, 56)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(120, 13)
        Me.Label115.TabIndex = 10
        Me.Label115.Text = "(pagamento del doc.)"
        '
        'btnInsModPagDaElenco
        '
        btnInsModPagDaElenco.BackColor = Color.GhostWhite
        btnInsModPagDaElenco.BackgroundImageLayout = ImageLayout.Center
        btnInsModPagDaElenco.Cursor = Cursors.Hand
        btnInsModPagDaElenco.FlatStyle = FlatStyle.Flat
        btnInsModPagDaElenco.Image = My.Resources.Resources.w10_insert_32px
        btnInsModPagDaElenco.Location = New Point(387, 24)
        btnInsModPagDaElenco.Name = "btnInsModPagDaElenco"
        btnInsModPagDaElenco.Size = New Size(43, 31)
        btnInsModPagDaElenco.TabIndex = 694
        btnInsModPagDaElenco.UseVisualStyleBackColor = False
        '
        'txtBancaAzienda
        '
        txtBancaAzienda.AcceptsReturn = True
        txtBancaAzienda.AcceptsTab = True
        txtBancaAzienda.BackColor = SystemColors.InactiveBorder
        txtBancaAzienda.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        txtBancaAzienda.ForeColor = SystemColors.WindowText
        txtBancaAzienda.Location = New Point(9, 74)
        txtBancaAzienda.MaxLength = 3276700
        txtBancaAzienda.Name = "txtBancaAzienda"
        txtBancaAzienda.ReadOnly = True
        txtBancaAzienda.Size = New Size(342, 22)
        txtBancaAzienda.TabIndex = 696
        '
        'txtIDBancaNs
        '
        txtIDBancaNs.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        txtIDBancaNs.Location = New Point(389, 71)
        txtIDBancaNs.Name = "txtIDBancaNs"
        txtIDBancaNs.Size = New Size(35, 22)
        txtIDBancaNs.TabIndex = 695
        txtIDBancaNs.Visible = False
        '
        'btnBanca
        '
        btnBanca.BackColor = Color.GhostWhite
        btnBanca.BackgroundImageLayout = ImageLayout.Stretch
        btnBanca.Cursor = Cursors.Hand
        btnBanca.FlatStyle = FlatStyle.Flat
        btnBanca.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        btnBanca.ForeColor = Color.Black
        btnBanca.Image = My.Resources.Resources.w10_search_25px
        btnBanca.Location = New Point(351, 68)
        btnBanca.Name = "btnBanca"
        btnBanca.Size = New Size(30, 30)
        btnBanca.TabIndex = 694
        btnBanca.UseVisualStyleBackColor = False
        '
        'lblBancaRifAzienda
        '
        lblBancaRifAzienda.AutoSize = True
        lblBancaRifAzienda.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        lblBancaRifAzienda.Location = New Point(6, 56)
        lblBancaRifAzienda.Name = "lblBancaRifAzienda"
        lblBancaRifAzienda.Size = New Size(117, 13)
        lblBancaRifAzienda.TabIndex = 693
        lblBancaRifAzienda.Text = "Banca Rif. ns Azienda"
        '
        'Label33
        '
        Label33.AutoSize = True
        Label33.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Label33.Location = New Point(6, 10)
        Label33.Name = "Label33"
        Label33.Size = New Size(191, 13)
        Label33.TabIndex = 589
        Label33.Text = "Seleziona la Modalità di Pagamento"
        Label33.TextAlign = ContentAlignment.BottomLeft
        '
        'btnPagamento
        '
        btnPagamento.BackColor = Color.GhostWhite
        btnPagamento.BackgroundImageLayout = ImageLayout.Stretch
        btnPagamento.Cursor = Cursors.Hand
        btnPagamento.FlatStyle = FlatStyle.Flat
        btnPagamento.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        btnPagamento.ForeColor = Color.Black
        btnPagamento.Image = My.Resources.Resources.w10_search_25px
        btnPagamento.Location = New Point(351, 24)
        btnPagamento.Name = "btnPagamento"
        btnPagamento.Size = New Size(30, 30)
        btnPagamento.TabIndex = 439
        btnPagamento.UseVisualStyleBackColor = False
        '
        'cmbPagamento
        '
        cmbPagamento.BackColor = Color.Lavender
        cmbPagamento.Cursor = Cursors.Hand
        cmbPagamento.DisplayMember = "descrizione"
        cmbPagamento.DropDownStyle = ComboBoxStyle.DropDownList
        cmbPagamento.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        cmbPagamento.FormattingEnabled = True
        cmbPagamento.Location = New Point(9, 28)
        cmbPagamento.Name = "cmbPagamento"
        cmbPagamento.Size = New Size(340, 21)
        cmbPagamento.TabIndex = 425
        cmbPagamento.ValueMember = "IDModPagamento"
        '
        'TabPageNoteDoc
        '
        Me.TabPageNoteDoc.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TabPageNoteDoc.Controls.Add(Me.GroupBox6)
        Me.TabPageNoteDoc.Location = New System.Drawing.Point(4, 25)
        Me.TabPageNoteDoc.Name = "TabPageNoteDoc"
        Me.TabPageNoteDoc.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageNoteDoc.Size = New System.Drawing.Size(669, 575)
        Me.TabPageNoteDoc.TabIndex = 3
        Me.TabPageNoteDoc.Text = "Note / Doc. inclusi"
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox6.Controls.Add(Me.btnEscludiSelezionato)
        Me.GroupBox6.Controls.Add(Me.Label9)
        Me.GroupBox6.Controls.Add(Me.dgDocInclusi)
        Me.GroupBox6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(657, 208)
        Me.GroupBox6.TabIndex = 0
        Me.GroupBox6.Text = "Documenti inclusi"
        Me.GroupBox6.TabStop = False
        '
        'btnEscludiSelezionato
        '
        Me.btnEscludiSelezionato.BackColor = System.Drawing.Color.White
        Me.btnEscludiSelezionato.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnEscludiSelezionato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEscludiSelezionato.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEscludiSelezionato.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEscludiSelezionato.ForeColor = System.Drawing.Color.Black
        Me.btnEscludiSelezionato.Image = My.Resources.Resources.w10_EscludiNelDoc_min
        Me.btnEscludiSelezionato.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEscludiSelezionato.Location = New System.Drawing.Point(6, 164)
        Me.btnEscludiSelezionato.Name = "btnEscludiSelezionato"
        Me.btnEscludiSelezionato.Size = New System.Drawing.Size(129, 37)
        Me.btnEscludiSelezionato.TabIndex = 451
        Me.btnEscludiSelezionato.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEscludiSelezionato.UseVisualStyleBackColor = False
        Me.btnEscludiSelezionato.Text = "Escludi selezionato"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.DimGray
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(160, 178)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(300, 13)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Seleziona un documento della lista per escluderlo"
        '
        'dgDocInclusi
        '
        Me.dgDocInclusi.AllowUserToAddRows = False
        Me.dgDocInclusi.AllowUserToDeleteRows = False
        Me.dgDocInclusi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgDocInclusi.BackgroundColor = System.Drawing.Color.White
        Me.dgDocInclusi.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgDocInclusi.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDRifDoc, Me.IDDocIncl, Me.IDTipoDocIncl, Me.RagioneSociale, Me.DescrizioneDocumento, Me.NumDocIncluso, Me.DataDocIncluso, Me.IDClienteDoc, Me.IDDoc, Me.IDTipoDoc, Me.ImportoIvato_, Me.Elimina})
        Me.dgDocInclusi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgDocInclusi.GridColor = System.Drawing.Color.LightSteelBlue
        Me.dgDocInclusi.Location = New System.Drawing.Point(6, 20)
        Me.dgDocInclusi.MultiSelect = False
        Me.dgDocInclusi.Name = "dgDocInclusi"
        Me.dgDocInclusi.ReadOnly = True
        Me.dgDocInclusi.RowHeadersVisible = False
        Me.dgDocInclusi.RowHeadersWidth = 4
        DataGridViewCellStyle909.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle909.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle909.SelectionForeColor = System.Drawing.Color.Blue
        Me.dgDocInclusi.RowsDefaultCellStyle = DataGridViewCellStyle909
        Me.dgDocInclusi.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.dgDocInclusi.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.dgDocInclusi.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Blue
        Me.dgDocInclusi.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgDocInclusi.Size = New System.Drawing.Size(645, 140)
        Me.dgDocInclusi.TabIndex = 483
        '
        'IDRifDoc
        '
        IDRifDoc.HeaderText = "IDRifDoc"
        IDRifDoc.Name = "IDRifDoc"
        IDRifDoc.ReadOnly = True
        IDRifDoc.Visible = False
        '
        'IDDocIncl
        '
        IDDocIncl.HeaderText = "IDDocIncluso"
        IDDocIncl.Name = "IDDocIncl"
        IDDocIncl.ReadOnly = True
        IDDocIncl.Visible = False
        '
        'IDTipoDocIncl
        '
        IDTipoDocIncl.HeaderText = "IDTipoDocIncluso"
        IDTipoDocIncl.Name = "IDTipoDocIncl"
        IDTipoDocIncl.ReadOnly = True
        IDTipoDocIncl.Visible = False
        '
        'RagioneSociale
        '
        RagioneSociale.HeaderText = "Nominativo"
        RagioneSociale.Name = "RagioneSociale"
        RagioneSociale.ReadOnly = True
        RagioneSociale.Width = 300
        '
        'DescrizioneDocumento
        '
        DescrizioneDocumento.HeaderText = "Descrizione Doc."
        DescrizioneDocumento.Name = "DescrizioneDocumento"
        DescrizioneDocumento.ReadOnly = True
        DescrizioneDocumento.Width = 200
        '
        'NumDocIncluso
        '
        NumDocIncluso.HeaderText = "N° Doc"
        NumDocIncluso.Name = "NumDocIncluso"
        NumDocIncluso.ReadOnly = True
        '
        'DataDocIncluso
        '
        DataDocIncluso.HeaderText = "Data Doc."
        DataDocIncluso.Name = "DataDocIncluso"
        DataDocIncluso.ReadOnly = True
        '
        'IDClienteDoc
        '
        DataGridViewCellStyle910.NullValue = "0"
        IDClienteDoc.DefaultCellStyle = DataGridViewCellStyle910
        IDClienteDoc.HeaderText = "IDAnagrafica"
        IDClienteDoc.Name = "IDClienteDoc"
        IDClienteDoc.ReadOnly = True
        IDClienteDoc.Visible = False
        '
        'IDDoc
        '
        IDDoc.HeaderText = "IDDoc"
        IDDoc.Name = "IDDoc"
        IDDoc.ReadOnly = True
        IDDoc.Visible = False
        '
        'IDTipoDoc
        '
        IDTipoDoc.HeaderText = "IDTipoDoc"
        IDTipoDoc.Name = "IDTipoDoc"
        IDTipoDoc.ReadOnly = True
        IDTipoDoc.Visible = False
        '
        'ImportoIvato_
        '
        DataGridViewCellStyle911.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle911.Format = "N2"
        DataGridViewCellStyle911.NullValue = "0"
        ImportoIvato_.DefaultCellStyle = DataGridViewCellStyle911
        ImportoIvato_.HeaderText = "Importo Ivato"
        ImportoIvato_.Name = "ImportoIvato_"
        ImportoIvato_.ReadOnly = True
        '
        'Elimina
        '
        Elimina.HeaderText = "Elimina"
        Elimina.Name = "Elimina"
        Elimina.ReadOnly = True
        Elimina.Text = "Elimina"
        Elimina.ToolTipText = "Elimina"
        Elimina.UseColumnTextForButtonValue = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'TimerSottoscorta
        '
        Me.TimerSottoscorta.Interval = 500
        Me.GroupBox2.Controls.Add(Me.CheckBox1)
        Me.TabPageNoteDoc.Controls.Add(Me.GroupBox11)
        Me.TabPageNoteDoc.Controls.Add(Me.lblPrezzo)
        Me.TabPageNoteDoc.Controls.Add(Me.panCostiERicavi)
        Me.TabPageNoteDoc.Controls.Add(Me.chkMostraCostiRicavi)
    End Sub
End Class
