Partial Class VBTouch_Screen
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VBTouch_Screen))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewTextBoxColumn50.Name = "DataGridViewTextBoxColumn50"
        DataGridViewTextBoxColumn50.ReadOnly = True
        DataGridViewTextBoxColumn50.Visible = False
        DataGridViewTextBoxColumn50.Width = 120
        DataGridViewCellStyle1.Format = "d"
        DataGridViewCellStyle1.NullValue = Nothing
        DataGridViewTextBoxColumn51.DefaultCellStyle = DataGridViewCellStyle1
        DataGridViewTextBoxColumn51.HeaderText = "Data Scad. Rata"
        DataGridViewTextBoxColumn51.Name = "DataGridViewTextBoxColumn51"
        DataGridViewTextBoxColumn51.ReadOnly = True
        DataGridViewTextBoxColumn51.Visible = False
        DataGridViewTextBoxColumn51.Width = 110
        DataGridViewCellStyle2.Format = "d"
        DataGridViewCellStyle2.NullValue = Nothing
        DataGridViewTextBoxColumn52.DefaultCellStyle = DataGridViewCellStyle2
        DataGridViewTextBoxColumn52.HeaderText = "Data Pagamento"
        DataGridViewTextBoxColumn52.Name = "DataGridViewTextBoxColumn52"
        DataGridViewTextBoxColumn52.ReadOnly = True
        DataGridViewTextBoxColumn52.Width = 120
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = "0"
        DataGridViewTextBoxColumn53.DefaultCellStyle = DataGridViewCellStyle3
        DataGridViewTextBoxColumn53.HeaderText = "Importo Rata"
        DataGridViewTextBoxColumn53.Name = "DataGridViewTextBoxColumn53"
        DataGridViewTextBoxColumn53.ReadOnly = True
        DataGridViewTextBoxColumn53.Visible = False
        DataGridViewTextBoxColumn53.Width = 110
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = "0"
        DataGridViewTextBoxColumn54.DefaultCellStyle = DataGridViewCellStyle4
        DataGridViewTextBoxColumn54.HeaderText = "Tipo Pagamento"
        DataGridViewTextBoxColumn54.Name = "DataGridViewTextBoxColumn54"
        DataGridViewTextBoxColumn54.ReadOnly = True
        DataGridViewTextBoxColumn54.Visible = False
        DataGridViewTextBoxColumn54.Width = 110
        DataGridViewTextBoxColumn55.HeaderText = "Descrizione Pagamento"
        DataGridViewTextBoxColumn55.Name = "DataGridViewTextBoxColumn55"
        DataGridViewTextBoxColumn55.ReadOnly = True
        DataGridViewTextBoxColumn55.Visible = False
        DataGridViewTextBoxColumn55.Width = 150
        DataGridViewTextBoxColumn56.HeaderText = "TipoDocumento"
        DataGridViewTextBoxColumn56.Name = "DataGridViewTextBoxColumn56"
        DataGridViewTextBoxColumn56.ReadOnly = True
        DataGridViewTextBoxColumn56.Visible = False
        DataGridViewTextBoxColumn56.Width = 150
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = Nothing
        DataGridViewTextBoxColumn57.DefaultCellStyle = DataGridViewCellStyle5
        DataGridViewTextBoxColumn57.HeaderText = "DescrizioneDoc"
        DataGridViewTextBoxColumn57.Name = "DataGridViewTextBoxColumn57"
        DataGridViewTextBoxColumn57.ReadOnly = True
        DataGridViewTextBoxColumn57.Visible = False
        DataGridViewTextBoxColumn57.Width = 150
        DataGridViewTextBoxColumn58.HeaderText = "NumeroDocumento"
        DataGridViewTextBoxColumn58.Name = "DataGridViewTextBoxColumn58"
        DataGridViewTextBoxColumn58.ReadOnly = True
        DataGridViewTextBoxColumn58.Visible = False
        DataGridViewTextBoxColumn58.Width = 150
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = Nothing
        DataGridViewTextBoxColumn59.DefaultCellStyle = DataGridViewCellStyle6
        DataGridViewTextBoxColumn59.HeaderText = "ImportoDocumento"
        DataGridViewTextBoxColumn59.Name = "DataGridViewTextBoxColumn59"
        DataGridViewTextBoxColumn59.ReadOnly = True
        DataGridViewTextBoxColumn59.Visible = False
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.NullValue = Nothing
        DataGridViewTextBoxColumn60.DefaultCellStyle = DataGridViewCellStyle7
        DataGridViewTextBoxColumn60.HeaderText = "IDAnagrafica"
        DataGridViewTextBoxColumn60.Name = "DataGridViewTextBoxColumn60"
        DataGridViewTextBoxColumn60.ReadOnly = True
        DataGridViewTextBoxColumn60.Visible = False
        DataGridViewTextBoxColumn61.HeaderText = "IDFornitore"
        DataGridViewTextBoxColumn61.Name = "DataGridViewTextBoxColumn61"
        DataGridViewTextBoxColumn61.ReadOnly = True
        DataGridViewTextBoxColumn61.Visible = False
        DataGridViewTextBoxColumn62.DataPropertyName = "AccreditoIn"
        DataGridViewTextBoxColumn62.HeaderText = "RagSociale"
        DataGridViewTextBoxColumn62.Name = "DataGridViewTextBoxColumn62"
        DataGridViewTextBoxColumn62.ReadOnly = True
        DataGridViewTextBoxColumn62.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        DataGridViewTextBoxColumn62.Visible = False
        DataGridViewTextBoxColumn62.Width = 110
        DataGridViewCellStyle8.NullValue = "0"
        DataGridViewTextBoxColumn63.DefaultCellStyle = DataGridViewCellStyle8
        DataGridViewTextBoxColumn63.HeaderText = "DataFattura"
        DataGridViewTextBoxColumn63.Name = "DataGridViewTextBoxColumn63"
        DataGridViewTextBoxColumn63.ReadOnly = True
        DataGridViewTextBoxColumn63.Visible = False
        DataGridViewTextBoxColumn64.DataPropertyName = "AccreditoIn"
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.NullValue = "0"
        DataGridViewTextBoxColumn64.DefaultCellStyle = DataGridViewCellStyle9
        DataGridViewTextBoxColumn64.HeaderText = "Accredito In Conto"
        DataGridViewTextBoxColumn64.Name = "DataGridViewTextBoxColumn64"
        DataGridViewTextBoxColumn64.ReadOnly = True
        DataGridViewTextBoxColumn64.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        DataGridViewTextBoxColumn64.Visible = False
        DataGridViewTextBoxColumn64.Width = 110
        DataGridViewTextBoxColumn65.DataPropertyName = "AccreditoIn"
        DataGridViewCellStyle10.NullValue = "0"
        DataGridViewTextBoxColumn65.DefaultCellStyle = DataGridViewCellStyle10
        DataGridViewTextBoxColumn65.HeaderText = "TipoConto"
        DataGridViewTextBoxColumn65.Name = "DataGridViewTextBoxColumn65"
        DataGridViewTextBoxColumn65.ReadOnly = True
        DataGridViewTextBoxColumn65.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        DataGridViewTextBoxColumn65.Visible = False
        DataGridViewTextBoxColumn65.Width = 110
        DataGridViewCellStyle11.Format = "N2"
        DataGridViewCellStyle11.NullValue = "0"
        DataGridViewTextBoxColumn66.DefaultCellStyle = DataGridViewCellStyle11
        DataGridViewTextBoxColumn66.HeaderText = "Importo Saldato"
        DataGridViewTextBoxColumn66.Name = "DataGridViewTextBoxColumn66"
        DataGridViewTextBoxColumn66.ReadOnly = True
        DataGridViewTextBoxColumn66.Visible = False
        DataGridViewTextBoxColumn66.Width = 120
        DataGridViewCellStyle12.Format = "N2"
        DataGridViewCellStyle12.NullValue = "0"
        DataGridViewTextBoxColumn67.DefaultCellStyle = DataGridViewCellStyle12
        DataGridViewTextBoxColumn67.HeaderText = "Imp. Rata Residuo"
        DataGridViewTextBoxColumn67.Name = "DataGridViewTextBoxColumn67"
        DataGridViewTextBoxColumn67.ReadOnly = True
        DataGridViewTextBoxColumn67.Visible = False
        DataGridViewTextBoxColumn67.Width = 120
        DataGridViewCellStyle13.Format = "N2"
        DataGridViewCellStyle13.NullValue = "0"
        DataGridViewTextBoxColumn68.DefaultCellStyle = DataGridViewCellStyle13
        DataGridViewTextBoxColumn68.HeaderText = "IDBancaNominativo"
        DataGridViewTextBoxColumn68.Name = "DataGridViewTextBoxColumn68"
        DataGridViewTextBoxColumn68.ReadOnly = True
        DataGridViewTextBoxColumn68.Visible = False
        DataGridViewTextBoxColumn68.Width = 200
        DataGridViewTextBoxColumn69.HeaderText = "IDBancaAzienda"
        DataGridViewTextBoxColumn69.Name = "DataGridViewTextBoxColumn69"
        DataGridViewTextBoxColumn69.ReadOnly = True
        DataGridViewTextBoxColumn69.Visible = False
        DataGridViewTextBoxColumn69.Width = 200
        DataGridViewTextBoxColumn70.HeaderText = "Dati Banca Ns. Azienda"
        DataGridViewTextBoxColumn70.Name = "DataGridViewTextBoxColumn70"
        DataGridViewTextBoxColumn70.ReadOnly = True
        DataGridViewTextBoxColumn70.Visible = False
        DataGridViewTextBoxColumn70.Width = 200
        DataGridViewTextBoxColumn71.HeaderText = "Dati Banca Cliente"
        DataGridViewTextBoxColumn71.Name = "DataGridViewTextBoxColumn71"
        DataGridViewTextBoxColumn71.ReadOnly = True
        DataGridViewTextBoxColumn71.Width = 200
        DataGridViewTextBoxColumn72.HeaderText = "Note"
        DataGridViewTextBoxColumn72.Name = "DataGridViewTextBoxColumn72"
        DataGridViewTextBoxColumn72.ReadOnly = True
        DataGridViewTextBoxColumn72.Width = 300
        DataGridViewTextBoxColumn73.HeaderText = "Data versamento assegni"
        DataGridViewTextBoxColumn73.Name = "DataGridViewTextBoxColumn73"
        DataGridViewTextBoxColumn73.ReadOnly = True
        DataGridViewTextBoxColumn73.Width = 300
        DataGridViewTextBoxColumn74.HeaderText = "IDRifDoc"
        DataGridViewTextBoxColumn74.Name = "DataGridViewTextBoxColumn74"
        DataGridViewTextBoxColumn74.ReadOnly = True
        DataGridViewTextBoxColumn74.Visible = False
        DataGridViewTextBoxColumn75.HeaderText = "IDDocIncluso"
        DataGridViewTextBoxColumn75.Name = "DataGridViewTextBoxColumn75"
        DataGridViewTextBoxColumn75.ReadOnly = True
        DataGridViewTextBoxColumn75.Visible = False
        DataGridViewTextBoxColumn76.HeaderText = "IDTipoDocIncluso"
        DataGridViewTextBoxColumn76.Name = "DataGridViewTextBoxColumn76"
        DataGridViewTextBoxColumn76.ReadOnly = True
        DataGridViewTextBoxColumn76.Visible = False
        DataGridViewTextBoxColumn77.HeaderText = "Nominativo"
        DataGridViewTextBoxColumn77.Name = "DataGridViewTextBoxColumn77"
        DataGridViewTextBoxColumn77.ReadOnly = True
        DataGridViewTextBoxColumn77.Visible = False
        DataGridViewTextBoxColumn77.Width = 300
        DataGridViewTextBoxColumn78.HeaderText = "Descrizione Doc."
        DataGridViewTextBoxColumn78.Name = "DataGridViewTextBoxColumn78"
        DataGridViewTextBoxColumn78.ReadOnly = True
        DataGridViewTextBoxColumn78.Width = 200
        DataGridViewTextBoxColumn79.HeaderText = "N° Doc"
        DataGridViewTextBoxColumn79.Name = "DataGridViewTextBoxColumn79"
        DataGridViewTextBoxColumn79.ReadOnly = True
        DataGridViewTextBoxColumn79.Width = 200
        DataGridViewTextBoxColumn80.HeaderText = "Data Doc."
        DataGridViewTextBoxColumn80.Name = "DataGridViewTextBoxColumn80"
        DataGridViewTextBoxColumn80.ReadOnly = True
        DataGridViewCellStyle14.NullValue = "0"
        DataGridViewTextBoxColumn81.DefaultCellStyle = DataGridViewCellStyle14
        DataGridViewTextBoxColumn81.HeaderText = "IDAnagrafica"
        DataGridViewTextBoxColumn81.Name = "DataGridViewTextBoxColumn81"
        DataGridViewTextBoxColumn81.ReadOnly = True
        DataGridViewTextBoxColumn81.Visible = False
        DataGridViewCellStyle15.NullValue = "0"
        DataGridViewTextBoxColumn82.DefaultCellStyle = DataGridViewCellStyle15
        DataGridViewTextBoxColumn82.HeaderText = "IDDoc"
        DataGridViewTextBoxColumn82.Name = "DataGridViewTextBoxColumn82"
        DataGridViewTextBoxColumn82.ReadOnly = True
        DataGridViewTextBoxColumn82.Visible = False
        DataGridViewTextBoxColumn83.HeaderText = "IDTipoDoc"
        DataGridViewTextBoxColumn83.Name = "DataGridViewTextBoxColumn83"
        DataGridViewTextBoxColumn83.ReadOnly = True
        DataGridViewTextBoxColumn83.Visible = False
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "N2"
        DataGridViewCellStyle16.NullValue = "0"
        DataGridViewTextBoxColumn84.DefaultCellStyle = DataGridViewCellStyle16
        DataGridViewTextBoxColumn84.HeaderText = "Importo Ivato"
        DataGridViewTextBoxColumn84.Name = "DataGridViewTextBoxColumn84"
        DataGridViewTextBoxColumn84.ReadOnly = True
        DataGridViewTextBoxColumn84.Visible = False
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "N2"
        DataGridViewCellStyle17.NullValue = "0"
        DataGridViewTextBoxColumn85.DefaultCellStyle = DataGridViewCellStyle17
        DataGridViewTextBoxColumn85.HeaderText = "Importo Ivato"
        DataGridViewTextBoxColumn85.Name = "DataGridViewTextBoxColumn85"
        DataGridViewTextBoxColumn85.ReadOnly = True
        '
        'VBTouch_Screen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(1204, 729)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.SplitContainerVB)
        Me.Controls.Add(Me.Splitter2)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.panelNominativo)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "VBTouch_Screen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Vendita a banco"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.panelNominativo.ResumeLayout(False)
        Me.panelNominativo.PerformLayout()
        Me.PanelTastierino.ResumeLayout(False)
        Me.PanelTastierino.PerformLayout()
        Me.PanTotali.ResumeLayout(False)
        Me.PanTotali.PerformLayout()
        CType(Me.dgDettagli, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.FlowLayoutPanelCateg.ResumeLayout(False)
        Me.TabConfigurazione.ResumeLayout(False)
        Me.TabProdotti.ResumeLayout(False)
        Me.TabPageDatiCliente.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.pan_AggiornaDatiAnagrafici.ResumeLayout(False)
        Me.pan_AggiornaDatiAnagrafici.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabDatiPagamento.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.panInfoPagDoc.ResumeLayout(False)
        Me.panInfoPagDoc.PerformLayout()
        CType(Me.dgRatePagamenti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelInsScadenzeEPagamenti.ResumeLayout(False)
        Me.panelInsScadenzeEPagamenti.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.TabPageNoteDoc.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.dgDocInclusi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.panCostiERicavi.ResumeLayout(False)
        Me.panCostiERicavi.PerformLayout()
        Me.MenuDettagli.ResumeLayout(False)
        Me.SplitContainerVB.Panel1.ResumeLayout(False)
        Me.SplitContainerVB.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerVB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerVB.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
