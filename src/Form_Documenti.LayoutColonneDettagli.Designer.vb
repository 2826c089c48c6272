Partial Class Form_Documenti
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart10()
        Dim DataGridViewCellStyle951 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle952 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle953 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle954 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle955 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle956 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle957 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle958 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle959 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle960 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle961 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle962 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle963 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle964 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'przAcquistoIvato
        '
        DataGridViewCellStyle951.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle951.Format = "N2"
        DataGridViewCellStyle951.NullValue = "0"
        Me.przAcquistoIvato.DefaultCellStyle = DataGridViewCellStyle951
        Me.przAcquistoIvato.HeaderText = "Prz. Acquisto Ivato"
        Me.przAcquistoIvato.Name = "przAcquistoIvato"
        Me.przAcquistoIvato.Visible = False
        Me.przAcquistoIvato.Width = 110
        '
        'TotImponibileRicavo
        '
        DataGridViewCellStyle952.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle952.Format = "N3"
        DataGridViewCellStyle952.NullValue = Nothing
        Me.TotImponibileRicavo.DefaultCellStyle = DataGridViewCellStyle952
        Me.TotImponibileRicavo.HeaderText = "Tot. Impon. Ricavo"
        Me.TotImponibileRicavo.Name = "TotImponibileRicavo"
        Me.TotImponibileRicavo.ReadOnly = True
        '
        'CalcRitAcconto
        '
        Me.CalcRitAcconto.HeaderText = "Rit.Acconto"
        Me.CalcRitAcconto.Name = "CalcRitAcconto"
        Me.CalcRitAcconto.ReadOnly = True
        Me.CalcRitAcconto.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CalcRitAcconto.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.CalcRitAcconto.Visible = False
        '
        'QtaConsegnata
        '
        DataGridViewCellStyle953.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle953.Format = "N2"
        DataGridViewCellStyle953.NullValue = "0"
        Me.QtaConsegnata.DefaultCellStyle = DataGridViewCellStyle953
        Me.QtaConsegnata.HeaderText = "Qtà Consegnata"
        Me.QtaConsegnata.Name = "QtaConsegnata"
        Me.QtaConsegnata.ReadOnly = True
        Me.QtaConsegnata.Visible = False
        '
        'QtaDaConsegnare
        '
        DataGridViewCellStyle954.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle954.Format = "N2"
        DataGridViewCellStyle954.NullValue = "0"
        Me.QtaDaConsegnare.DefaultCellStyle = DataGridViewCellStyle954
        Me.QtaDaConsegnare.HeaderText = "Qtà Da Consegnare"
        Me.QtaDaConsegnare.Name = "QtaDaConsegnare"
        Me.QtaDaConsegnare.ReadOnly = True
        Me.QtaDaConsegnare.Visible = False
        Me.QtaDaConsegnare.Width = 110
        '
        'Magazzino
        '
        Me.Magazzino.HeaderText = "Magazzino (*)"
        Me.Magazzino.MinimumWidth = 100
        Me.Magazzino.Name = "Magazzino"
        Me.Magazzino.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Magazzino.Text = "Magazzino"
        Me.Magazzino.ToolTipText = "Magazzino"
        Me.Magazzino.Width = 130
        '
        'colTipoConto
        '
        Me.colTipoConto.HeaderText = "Tipo Conto*"
        Me.colTipoConto.Name = "colTipoConto"
        Me.colTipoConto.Text = "Tipo Conto"
        Me.colTipoConto.ToolTipText = "Tipo Conto"
        '
        'IDTipoConto
        '
        DataGridViewCellStyle955.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle955.Format = "N0"
        DataGridViewCellStyle955.NullValue = "0"
        Me.IDTipoConto.DefaultCellStyle = DataGridViewCellStyle955
        Me.IDTipoConto.HeaderText = "IDTipoConto"
        Me.IDTipoConto.Name = "IDTipoConto"
        Me.IDTipoConto.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.IDTipoConto.Visible = False
        '
        'CentroDiCosto
        '
        Me.CentroDiCosto.HeaderText = "Centro di costo*"
        Me.CentroDiCosto.Name = "CentroDiCosto"
        Me.CentroDiCosto.Text = "Centro di costo"
        Me.CentroDiCosto.ToolTipText = "Centro di costo"
        Me.CentroDiCosto.Visible = False
        '
        'IDCentroDiCosto
        '
        DataGridViewCellStyle956.NullValue = "0"
        Me.IDCentroDiCosto.DefaultCellStyle = DataGridViewCellStyle956
        Me.IDCentroDiCosto.HeaderText = "IDCentroDiCosto"
        Me.IDCentroDiCosto.Name = "IDCentroDiCosto"
        Me.IDCentroDiCosto.Visible = False
        '
        'IDTaglia
        '
        DataGridViewCellStyle957.NullValue = "0"
        Me.IDTaglia.DefaultCellStyle = DataGridViewCellStyle957
        Me.IDTaglia.HeaderText = "IDTaglia"
        Me.IDTaglia.Name = "IDTaglia"
        Me.IDTaglia.Visible = False
        '
        'IDColore
        '
        DataGridViewCellStyle958.NullValue = "0"
        Me.IDColore.DefaultCellStyle = DataGridViewCellStyle958
        Me.IDColore.HeaderText = "IDColore"
        Me.IDColore.Name = "IDColore"
        Me.IDColore.Visible = False
        '
        'IDDocIncluso
        '
        DataGridViewCellStyle959.NullValue = "0"
        Me.IDDocIncluso.DefaultCellStyle = DataGridViewCellStyle959
        Me.IDDocIncluso.HeaderText = "IDDoc.Incluso"
        Me.IDDocIncluso.Name = "IDDocIncluso"
        Me.IDDocIncluso.Visible = False
        '
        'IDTipoDocIncluso
        '
        DataGridViewCellStyle960.NullValue = "0"
        Me.IDTipoDocIncluso.DefaultCellStyle = DataGridViewCellStyle960
        Me.IDTipoDocIncluso.HeaderText = "IDTipoDocIncluso"
        Me.IDTipoDocIncluso.Name = "IDTipoDocIncluso"
        Me.IDTipoDocIncluso.Visible = False
        '
        'ScaricaMagazzino
        '
        Me.ScaricaMagazzino.HeaderText = "Movimenta Mag."
        Me.ScaricaMagazzino.Name = "ScaricaMagazzino"
        Me.ScaricaMagazzino.Width = 110
        '
        'SerialeLotto
        '
        Me.SerialeLotto.HeaderText = "Seriale\Lotto"
        Me.SerialeLotto.Name = "SerialeLotto"
        Me.SerialeLotto.ReadOnly = True
        Me.SerialeLotto.Width = 110
        '
        'DataScadLotto
        '
        DataGridViewCellStyle961.Format = "d"
        DataGridViewCellStyle961.NullValue = Nothing
        Me.DataScadLotto.DefaultCellStyle = DataGridViewCellStyle961
        Me.DataScadLotto.HeaderText = "Data Scad. Lotto"
        Me.DataScadLotto.Name = "DataScadLotto"
        Me.DataScadLotto.ReadOnly = True
        '
        'DataProdLotto
        '
        DataGridViewCellStyle962.Format = "d"
        Me.DataProdLotto.DefaultCellStyle = DataGridViewCellStyle962
        Me.DataProdLotto.HeaderText = "Data Prod. Lotto"
        Me.DataProdLotto.Name = "DataProdLotto"
        Me.DataProdLotto.ReadOnly = True
        '
        'IDTipologiaArt
        '
        DataGridViewCellStyle963.Format = "N0"
        DataGridViewCellStyle963.NullValue = "0"
        Me.IDTipologiaArt.DefaultCellStyle = DataGridViewCellStyle963
        Me.IDTipologiaArt.HeaderText = "IDTipologiaArt"
        Me.IDTipologiaArt.Name = "IDTipologiaArt"
        Me.IDTipologiaArt.Visible = False
        '
        'Giacenza
        '
        DataGridViewCellStyle964.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle964.Format = "N2"
        DataGridViewCellStyle964.NullValue = "0"
        Me.Giacenza.DefaultCellStyle = DataGridViewCellStyle964
        Me.Giacenza.HeaderText = "Giacenza"
        Me.Giacenza.Name = "Giacenza"
        Me.Giacenza.ReadOnly = True
        Me.Giacenza.Visible = False
        '
        'IdFornRiferimento
        '
        Me.IdFornRiferimento.HeaderText = "IDFornRif"
        Me.IdFornRiferimento.Name = "IdFornRiferimento"
        Me.IdFornRiferimento.Visible = False
        '
        'NomeFornitoreRif
        '
        Me.NomeFornitoreRif.HeaderText = "Fornitore di rifer."
        Me.NomeFornitoreRif.Name = "NomeFornitoreRif"
        Me.NomeFornitoreRif.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NomeFornitoreRif.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'colIDMagazzino
        '
        Me.colIDMagazzino.HeaderText = "IDMagazzino"
        Me.colIDMagazzino.Name = "colIDMagazzino"
        Me.colIDMagazzino.Visible = False
        '
        'StoricoSconti
        '
        Me.StoricoSconti.HeaderText = "Storico Sconti Fornitore*"
        Me.StoricoSconti.Name = "StoricoSconti"
        Me.StoricoSconti.Text = "Elenco Sconti"
        Me.StoricoSconti.ToolTipText = "Sconti Fornitore"
        Me.StoricoSconti.UseColumnTextForLinkValue = True
        '
        'IDOrigineDDT
        '
        Me.IDOrigineDDT.HeaderText = "IDOrigineDDT"
        Me.IDOrigineDDT.Name = "IDOrigineDDT"
        Me.IDOrigineDDT.ReadOnly = True
        Me.IDOrigineDDT.Visible = False
        '
        'IDOrigineOrdine
        '
        Me.IDOrigineOrdine.HeaderText = "IDOrigineOrdine"
        Me.IDOrigineOrdine.Name = "IDOrigineOrdine"
        Me.IDOrigineOrdine.ReadOnly = True
        Me.IDOrigineOrdine.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'TimerSottoscorta
        '
        Me.TimerSottoscorta.Interval = 500
        '
        'TabMagazziniBindingSource
        '
        Me.TabMagazziniBindingSource.DataMember = "TabMagazzini"
        '
        'TabTipoContoBindingSource
        '
        Me.TabTipoContoBindingSource.DataMember = "Tab_TipoConto"
        '
        'TabellaCodiciIvaBindingSource
        '
        Me.TabellaCodiciIvaBindingSource.DataMember = "TabellaCodiciIva"
        Me.TabellaCodiciIvaBindingSource.DataSource = Me.DataSet1
        '
        'TabcalcPesoBindingSource
        '
        Me.TabcalcPesoBindingSource.DataMember = "TabcalcPeso"
        '
        'Form_Documenti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(1107, 681)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.panelPulsanti)
        Me.Controls.Add(Me.Panel8)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "Form_Documenti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Documento"
        CType(Me.DTRigheDocumentoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.panelPulsanti.ResumeLayout(False)
        Me.panelPulsanti.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.PanelCostiERicavi.ResumeLayout(False)
        Me.PanelCostiERicavi.PerformLayout()
        Me.ContextMenuNoPreviewDDT.ResumeLayout(False)
        Me.ContextMenuNoPreviewDDT.PerformLayout()
        Me.ContextMenuAnteprimaDDT.ResumeLayout(False)
        Me.ContextMenuAnteprimaDDT.PerformLayout()
        Me.TabPageAllegati.ResumeLayout(False)
        Me.TabPageAllegati.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.PerformLayout()
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.Panel2.PerformLayout()
        Me.SplitContainer2.ResumeLayout(False)
        Me.SplitContainer2.PerformLayout()
        CType(Me.dgFileAllegati, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageSpedizioni.ResumeLayout(False)
        Me.TabPageSpedizioni.PerformLayout()
        Me.gruppoSkTrasporto.ResumeLayout(False)
        Me.gruppoSkTrasporto.PerformLayout()
        Me.panSkTrasporto.ResumeLayout(False)
        Me.panSkTrasporto.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.TabPageNote.ResumeLayout(False)
        Me.TabPageNote.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.TabPageDocInclusi.ResumeLayout(False)
        Me.TabPageDocInclusi.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        CType(Me.dgDocInclusi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageProvvigioni.ResumeLayout(False)
        Me.TabPageProvvigioni.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.TabPageScadenzePag.ResumeLayout(False)
        Me.TabPageScadenzePag.PerformLayout()
        Me.panelInsScadenzeEPagamenti.ResumeLayout(False)
        Me.panelInsScadenzeEPagamenti.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.PanTotaliRate.ResumeLayout(False)
        Me.PanTotaliRate.PerformLayout()
        Me.panStatoDoc.ResumeLayout(False)
        Me.panStatoDoc.PerformLayout()
        Me.panInfoPagDoc.ResumeLayout(False)
        Me.panInfoPagDoc.PerformLayout()
        Me.panelScadenze.ResumeLayout(False)
        Me.panelScadenze.PerformLayout()
        CType(Me.dgRatePagamenti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabIntestazione.ResumeLayout(False)
        Me.TabIntestazione.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer1.PerformLayout()
        Me.pan_AggiornaDatiAnagrafici.ResumeLayout(False)
        Me.pan_AggiornaDatiAnagrafici.PerformLayout()
        Me.TabDettagliDocumento.ResumeLayout(False)
        Me.TabDettagliDocumento.PerformLayout()
        CType(Me.dgDettagli, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanDettagliOpzioni.ResumeLayout(False)
        Me.PanDettagliOpzioni.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabControl2.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pannelloInsRapido.ResumeLayout(False)
        Me.pannelloInsRapido.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabControl1.PerformLayout()
        Me.TabFatturaElettronica.ResumeLayout(False)
        Me.TabFatturaElettronica.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.grp_datiRitenuta.ResumeLayout(False)
        Me.grp_datiRitenuta.PerformLayout()
        Me.grp_datiBollo.ResumeLayout(False)
        Me.grp_datiBollo.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        CType(Me.dgDocInclusiFattPA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuDettagli.ResumeLayout(False)
        Me.MenuDettagli.PerformLayout()
        Me.MnuAltriCampiInFattPA.ResumeLayout(False)
        Me.MnuAltriCampiInFattPA.PerformLayout()
        CType(Me.TabMagazziniBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabTipoContoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabellaCodiciIvaBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabcalcPesoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
