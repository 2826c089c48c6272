Partial Class Form_Articoli
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'E' possibile modificarla in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Articoli))
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle40.ForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle40.Format = "d"
        DataGridViewCellStyle40.NullValue = Nothing
        DataGridViewCellStyle40.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle40.SelectionForeColor = System.Drawing.Color.Red
        Me.DataGridViewTextBoxColumn82.DefaultCellStyle = DataGridViewCellStyle40
        Me.DataGridViewTextBoxColumn82.HeaderText = "IDAnagrafica"
        Me.DataGridViewTextBoxColumn82.Name = "DataGridViewTextBoxColumn82"
        Me.DataGridViewTextBoxColumn82.ReadOnly = True
        Me.DataGridViewTextBoxColumn82.Visible = False
        Me.DataGridViewTextBoxColumn83.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn83.DataPropertyName = "DataProduzioneLotto"
        DataGridViewCellStyle41.Format = "d"
        Me.DataGridViewTextBoxColumn83.DefaultCellStyle = DataGridViewCellStyle41
        Me.DataGridViewTextBoxColumn83.HeaderText = "Data Prod. Lotto"
        Me.DataGridViewTextBoxColumn83.Name = "DataGridViewTextBoxColumn83"
        Me.DataGridViewTextBoxColumn83.ReadOnly = True
        Me.DataGridViewTextBoxColumn83.Visible = False
        Me.DataGridViewTextBoxColumn84.DataPropertyName = "UltimoFornitore"
        DataGridViewCellStyle42.Format = "d"
        Me.DataGridViewTextBoxColumn84.DefaultCellStyle = DataGridViewCellStyle42
        Me.DataGridViewTextBoxColumn84.HeaderText = "Ultimo Fornitore"
        Me.DataGridViewTextBoxColumn84.Name = "DataGridViewTextBoxColumn84"
        Me.DataGridViewTextBoxColumn84.ReadOnly = True
        Me.DataGridViewTextBoxColumn84.Visible = False
        Me.DataGridViewTextBoxColumn84.Width = 120
        Me.DataGridViewTextBoxColumn85.DataPropertyName = "IdFornitoreRiferimento"
        DataGridViewCellStyle43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle43.ForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle43.Format = "d"
        DataGridViewCellStyle43.NullValue = Nothing
        DataGridViewCellStyle43.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle43.SelectionForeColor = System.Drawing.Color.Red
        Me.DataGridViewTextBoxColumn85.DefaultCellStyle = DataGridViewCellStyle43
        Me.DataGridViewTextBoxColumn85.HeaderText = "IdFornitoreRiferimento"
        Me.DataGridViewTextBoxColumn85.Name = "DataGridViewTextBoxColumn85"
        Me.DataGridViewTextBoxColumn85.ReadOnly = True
        Me.DataGridViewTextBoxColumn85.Visible = False
        Me.DataGridViewTextBoxColumn85.Width = 120
        Me.DataGridViewTextBoxColumn86.DataPropertyName = "NomeFornitoreRiferimento"
        DataGridViewCellStyle44.Format = "d"
        Me.DataGridViewTextBoxColumn86.DefaultCellStyle = DataGridViewCellStyle44
        Me.DataGridViewTextBoxColumn86.HeaderText = "Fornitore di Riferimento"
        Me.DataGridViewTextBoxColumn86.Name = "DataGridViewTextBoxColumn86"
        Me.DataGridViewTextBoxColumn86.ReadOnly = True
        Me.DataGridViewTextBoxColumn86.Visible = False
        Me.DataGridViewTextBoxColumn87.DataPropertyName = "NomeFornitoreRiferimento"
        DataGridViewCellStyle45.Format = "d"
        Me.DataGridViewTextBoxColumn87.DefaultCellStyle = DataGridViewCellStyle45
        Me.DataGridViewTextBoxColumn87.HeaderText = "Fornitore di Riferimento"
        Me.DataGridViewTextBoxColumn87.Name = "DataGridViewTextBoxColumn87"
        Me.DataGridViewTextBoxColumn87.ReadOnly = True
        Me.DataGridViewTextBoxColumn87.Visible = False
        Me.DataGridViewTextBoxColumn87.Width = 120
        Me.DataGridViewTextBoxColumn88.DataPropertyName = "IdFornitoreRiferimento"
        DataGridViewCellStyle46.Format = "d"
        Me.DataGridViewTextBoxColumn88.DefaultCellStyle = DataGridViewCellStyle46
        Me.DataGridViewTextBoxColumn88.HeaderText = "IdFornitoreRiferimento"
        Me.DataGridViewTextBoxColumn88.Name = "DataGridViewTextBoxColumn88"
        Me.DataGridViewTextBoxColumn88.ReadOnly = True
        Me.DataGridViewTextBoxColumn88.Visible = False
        Me.DataGridViewTextBoxColumn88.Width = 120
        Me.DataGridViewTextBoxColumn89.DataPropertyName = "NomeFornitoreRiferimento"
        Me.DataGridViewTextBoxColumn89.HeaderText = "Fornitore di Riferimento"
        Me.DataGridViewTextBoxColumn89.Name = "DataGridViewTextBoxColumn89"
        Me.DataGridViewTextBoxColumn89.ReadOnly = True
        Me.DataGridViewTextBoxColumn89.Visible = False
        Me.DataGridViewTextBoxColumn89.Width = 120
        Me.DataGridViewTextBoxColumn90.DataPropertyName = "NomeFornitoreRiferimento"
        Me.DataGridViewTextBoxColumn90.HeaderText = "Fornitore di Riferimento"
        Me.DataGridViewTextBoxColumn90.Name = "DataGridViewTextBoxColumn90"
        Me.DataGridViewTextBoxColumn90.ReadOnly = True
        Me.DataGridViewTextBoxColumn90.Visible = False
        Me.DataGridViewTextBoxColumn91.DataPropertyName = "NomeFornitoreRiferimento"
        Me.DataGridViewTextBoxColumn91.HeaderText = "Fornitore di Riferimento"
        Me.DataGridViewTextBoxColumn91.Name = "DataGridViewTextBoxColumn91"
        Me.DataGridViewTextBoxColumn91.ReadOnly = True
        Me.DataGridViewTextBoxColumn91.Visible = False
        Me.IDArticoloDataGridViewTextBoxColumn.DataPropertyName = "IDArticolo"
        Me.IDArticoloDataGridViewTextBoxColumn.HeaderText = "IDArticolo"
        Me.IDArticoloDataGridViewTextBoxColumn.Name = "IDArticoloDataGridViewTextBoxColumn"
        Me.IDArticoloDataGridViewTextBoxColumn.ReadOnly = True
        Me.IDArticoloDataGridViewTextBoxColumn.Visible = False
        Me.CodiceArticoloDataGridViewTextBoxColumn.DataPropertyName = "CodiceArticolo"
        Me.CodiceArticoloDataGridViewTextBoxColumn.HeaderText = "CodiceArticolo"
        Me.CodiceArticoloDataGridViewTextBoxColumn.Name = "CodiceArticoloDataGridViewTextBoxColumn"
        Me.Categoria.DataPropertyName = "Categoria"
        Me.Categoria.HeaderText = "Categoria"
        Me.Categoria.Name = "Categoria"
        Me.DescrizioneDataGridViewTextBoxColumn.DataPropertyName = "Descrizione"
        Me.DescrizioneDataGridViewTextBoxColumn.HeaderText = "Descrizione"
        Me.DescrizioneDataGridViewTextBoxColumn.Name = "DescrizioneDataGridViewTextBoxColumn"
        Me.IDArticoloDataGridViewTextBoxColumn1.DataPropertyName = "IDArticolo"
        Me.IDArticoloDataGridViewTextBoxColumn1.HeaderText = "IDArticolo"
        Me.IDArticoloDataGridViewTextBoxColumn1.Name = "IDArticoloDataGridViewTextBoxColumn1"
        Me.IDArticoloDataGridViewTextBoxColumn1.ReadOnly = True
        Me.CodiceArticoloDataGridViewTextBoxColumn1.DataPropertyName = "CodiceArticolo"
        Me.CodiceArticoloDataGridViewTextBoxColumn1.HeaderText = "CodiceArticolo"
        Me.CodiceArticoloDataGridViewTextBoxColumn1.Name = "CodiceArticoloDataGridViewTextBoxColumn1"
        Me.CategoriaDataGridViewTextBoxColumn.DataPropertyName = "Categoria"
        Me.CategoriaDataGridViewTextBoxColumn.HeaderText = "Categoria"
        Me.CategoriaDataGridViewTextBoxColumn.Name = "CategoriaDataGridViewTextBoxColumn"
        Me.DescrizioneDataGridViewTextBoxColumn1.DataPropertyName = "Descrizione"
        Me.DescrizioneDataGridViewTextBoxColumn1.HeaderText = "Descrizione"
        Me.DescrizioneDataGridViewTextBoxColumn1.Name = "DescrizioneDataGridViewTextBoxColumn1"
        Me.UMDataGridViewTextBoxColumn.DataPropertyName = "UM"
        Me.UMDataGridViewTextBoxColumn.HeaderText = "UM"
        Me.UMDataGridViewTextBoxColumn.Name = "UMDataGridViewTextBoxColumn"
        Me.Column1.DataPropertyName = "IDArticolo"
        Me.Column1.HeaderText = "Column1"
        Me.Column1.Name = "Column1"
        Me.CodiceArticolo.DataPropertyName = "CodiceArticolo"
        Me.CodiceArticolo.HeaderText = "CodiceArticolo"
        Me.CodiceArticolo.Name = "CodiceArticolo"
        Me.Descrizione.DataPropertyName = "Descrizione"
        Me.Descrizione.HeaderText = "Descrizione"
        Me.Descrizione.Name = "Descrizione"
        Me.Column2.DataPropertyName = "IDArticolo"
        Me.Column2.HeaderText = "Column2"
        Me.Column2.Name = "Column2"
        Me.btnNuovo.BackgroundImage = CType(resources.GetObject("btnNuovo.BackgroundImage"), System.Drawing.Image)
        Me.btnNuovo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnNuovo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNuovo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.btnNuovo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnNuovo.Location = New System.Drawing.Point(242, 1)
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.Size = New System.Drawing.Size(110, 41)
        Me.btnNuovo.TabIndex = 999
        Me.btnNuovo.Text = "Nuovo"
        Me.btnNuovo.UseVisualStyleBackColor = True
        Me.Button9.BackgroundImage = CType(resources.GetObject("Button9.BackgroundImage"), System.Drawing.Image)
        Me.Button9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button9.Location = New System.Drawing.Point(358, 1)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(110, 41)
        Me.Button9.TabIndex = 999
        Me.Button9.Text = "Nuovo"
        Me.Button9.UseVisualStyleBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(1195, 691)
        Me.Controls.Add(Me.panelPulsanti)
        Me.Controls.Add(Me.Panel0)
        Me.Controls.Add(Me.TabPanello)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Articoli"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Articoli"
        Me.TabPanello.ResumeLayout(False)
        Me.TabInfo.ResumeLayout(False)
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        Me.Panel28.ResumeLayout(False)
        Me.Panel28.PerformLayout()
        Me.Panel27.ResumeLayout(False)
        Me.Panel27.PerformLayout()
        CType(Me.dgElencoSconti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel26.ResumeLayout(False)
        Me.Panel26.PerformLayout()
        Me.Panel20.ResumeLayout(False)
        CType(Me.pbFotoArt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel22.ResumeLayout(False)
        Me.Panel22.PerformLayout()
        Me.Panel21.ResumeLayout(False)
        Me.Panel21.PerformLayout()
        Me.panMovimentiArticolo.ResumeLayout(False)
        Me.Panel25.ResumeLayout(False)
        Me.Panel25.PerformLayout()
        Me.Panel24.ResumeLayout(False)
        Me.Panel24.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.TabBarcode.ResumeLayout(False)
        Me.panCaricoIniziale.ResumeLayout(False)
        Me.panCaricoIniziale.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.Panel17.ResumeLayout(False)
        CType(Me.dgBarcodeAssociati, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabCostiScontiFornitore.ResumeLayout(False)
        Me.TabCostiScontiFornitore.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        CType(Me.ChartAndamentoCostoArt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        CType(Me.dgCostiFornitori, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabListiniPrezzi.ResumeLayout(False)
        Me.TabListiniPrezzi.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        CType(Me.dgListiniPrezzi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TabContabilità.ResumeLayout(False)
        Me.TabContabilità.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grp_ScontiCliente.ResumeLayout(False)
        Me.grp_ScontiCliente.PerformLayout()
        Me.TabStatistiche.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        CType(Me.dgVendite, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanTotaliAcquisto.ResumeLayout(False)
        Me.PanTotaliAcquisto.PerformLayout()
        Me.panVenduto.ResumeLayout(False)
        Me.panVenduto.PerformLayout()
        Me.panAcquistato.ResumeLayout(False)
        Me.panAcquistato.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.panED_DataRicerca.ResumeLayout(False)
        Me.gruppoFiltraVendite.ResumeLayout(False)
        Me.gruppoFiltraVendite.PerformLayout()
        Me.TabProduzione.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        CType(Me.dgElementiArtAss, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panProduzione.ResumeLayout(False)
        Me.panProduzione.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.TabSerialiLotti.ResumeLayout(False)
        Me.TabSerialiLotti.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        CType(Me.dgElencoSerialiLotti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabTaglieEColori.ResumeLayout(False)
        Me.TabTaglieEColori.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.panTipoTaglie.ResumeLayout(False)
        Me.panTipoTaglie.PerformLayout()
        Me.panMOvimTaglieEColori.ResumeLayout(False)
        Me.panMOvimTaglieEColori.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel16.ResumeLayout(False)
        CType(Me.dgTaglieEColori, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabImmaginiProdotto.ResumeLayout(False)
        Me.TabImmaginiProdotto.PerformLayout()
        CType(Me.dgImmaginiProdotto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picImageProduct, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel11.ResumeLayout(False)
        Me.Panel0.ResumeLayout(False)
        Me.Panel0.PerformLayout()
        Me.ContextMenuRicerca.ResumeLayout(False)
        Me.panelPulsanti.ResumeLayout(False)
        Me.panelPulsanti.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
