Partial Class FrmAnagrafiche
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Dim resources As New System.ComponentModel.ComponentResourceManager(GetType(FrmAnagrafiche))

        Me.PanelBTnPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.PanelBTnPanel.Location = New System.Drawing.Point(202, 112)
        Me.PanelBTnPanel.Name = "PanelBTnPanel"
        Me.PanelBTnPanel.Size = New System.Drawing.Size(100, 5)
        Me.PanelBTnPanel.TabIndex = 765
        '
        'PanelAnagrafica
        '
        Me.PanelAnagrafica.Controls.Add(Me.LBL_PanAnagrafica)
        Me.PanelAnagrafica.Location = New System.Drawing.Point(202, 88)
        Me.PanelAnagrafica.Name = "PanelAnagrafica"
        Me.PanelAnagrafica.Size = New System.Drawing.Size(100, 23)
        Me.PanelAnagrafica.TabIndex = 766
        '
        'LBL_PanAnagrafica
        '
        Me.LBL_PanAnagrafica.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LBL_PanAnagrafica.AutoSize = True
        Me.LBL_PanAnagrafica.BackColor = System.Drawing.Color.White
        Me.LBL_PanAnagrafica.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.LBL_PanAnagrafica.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LBL_PanAnagrafica.Location = New System.Drawing.Point(12, 3)
        Me.LBL_PanAnagrafica.Name = "LBL_PanAnagrafica"
        Me.LBL_PanAnagrafica.Size = New System.Drawing.Size(77, 17)
        Me.LBL_PanAnagrafica.TabIndex = 1
        Me.LBL_PanAnagrafica.Text = "Anagrafica"
        '
        'PanelDocumenti
        '
        Me.PanelDocumenti.Controls.Add(Me.LBL_PanDocumenti)
        Me.PanelDocumenti.Location = New System.Drawing.Point(304, 88)
        Me.PanelDocumenti.Name = "PanelDocumenti"
        Me.PanelDocumenti.Size = New System.Drawing.Size(100, 23)
        Me.PanelDocumenti.TabIndex = 767
        '
        'LBL_PanDocumenti
        '
        Me.LBL_PanDocumenti.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LBL_PanDocumenti.AutoSize = True
        Me.LBL_PanDocumenti.BackColor = System.Drawing.Color.White
        Me.LBL_PanDocumenti.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.LBL_PanDocumenti.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LBL_PanDocumenti.Location = New System.Drawing.Point(13, 3)
        Me.LBL_PanDocumenti.Name = "LBL_PanDocumenti"
        Me.LBL_PanDocumenti.Size = New System.Drawing.Size(75, 17)
        Me.LBL_PanDocumenti.TabIndex = 1
        Me.LBL_PanDocumenti.Text = "Documenti"
        '
        'PanelPagamenti
        '
        Me.PanelPagamenti.Controls.Add(Me.LBL_PanPagamenti)
        Me.PanelPagamenti.Location = New System.Drawing.Point(406, 88)
        Me.PanelPagamenti.Name = "PanelPagamenti"
        Me.PanelPagamenti.Size = New System.Drawing.Size(100, 23)
        Me.PanelPagamenti.TabIndex = 768
        '
        'LBL_PanPagamenti
        '
        Me.LBL_PanPagamenti.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LBL_PanPagamenti.AutoSize = True
        Me.LBL_PanPagamenti.BackColor = System.Drawing.Color.White
        Me.LBL_PanPagamenti.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.LBL_PanPagamenti.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LBL_PanPagamenti.Location = New System.Drawing.Point(12, 3)
        Me.LBL_PanPagamenti.Name = "LBL_PanPagamenti"
        Me.LBL_PanPagamenti.Size = New System.Drawing.Size(76, 17)
        Me.LBL_PanPagamenti.TabIndex = 1
        Me.LBL_PanPagamenti.Text = "Pagamenti"
        '
        'PanelStatistiche
        '
        Me.PanelStatistiche.Controls.Add(Me.LBL_PanStatistiche)
        Me.PanelStatistiche.Location = New System.Drawing.Point(610, 88)
        Me.PanelStatistiche.Name = "PanelStatistiche"
        Me.PanelStatistiche.Size = New System.Drawing.Size(100, 23)
        Me.PanelStatistiche.TabIndex = 769
        '
        'LBL_PanStatistiche
        '
        Me.LBL_PanStatistiche.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LBL_PanStatistiche.AutoSize = True
        Me.LBL_PanStatistiche.BackColor = System.Drawing.Color.White
        Me.LBL_PanStatistiche.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.LBL_PanStatistiche.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LBL_PanStatistiche.Location = New System.Drawing.Point(14, 3)
        Me.LBL_PanStatistiche.Name = "LBL_PanStatistiche"
        Me.LBL_PanStatistiche.Size = New System.Drawing.Size(73, 17)
        Me.LBL_PanStatistiche.TabIndex = 1
        Me.LBL_PanStatistiche.Text = "Statistiche"
        '
        'PanelFatturazione
        '
        Me.PanelFatturazione.Controls.Add(Me.LBL_PanFatturazione)
        Me.PanelFatturazione.Location = New System.Drawing.Point(508, 88)
        Me.PanelFatturazione.Name = "PanelFatturazione"
        Me.PanelFatturazione.Size = New System.Drawing.Size(100, 23)
        Me.PanelFatturazione.TabIndex = 770
        '
        'LBL_PanFatturazione
        '
        Me.LBL_PanFatturazione.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LBL_PanFatturazione.AutoSize = True
        Me.LBL_PanFatturazione.BackColor = System.Drawing.Color.White
        Me.LBL_PanFatturazione.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.LBL_PanFatturazione.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LBL_PanFatturazione.Location = New System.Drawing.Point(7, 3)
        Me.LBL_PanFatturazione.Name = "LBL_PanFatturazione"
        Me.LBL_PanFatturazione.Size = New System.Drawing.Size(86, 17)
        Me.LBL_PanFatturazione.TabIndex = 1
        Me.LBL_PanFatturazione.Text = "Fatturazione"
        '
        'PanelArticoli
        '
        Me.PanelArticoli.Controls.Add(Me.LBL_PanArticoli)
        Me.PanelArticoli.Location = New System.Drawing.Point(814, 88)
        Me.PanelArticoli.Name = "PanelArticoli"
        Me.PanelArticoli.Size = New System.Drawing.Size(100, 23)
        Me.PanelArticoli.TabIndex = 771
        '
        'LBL_PanArticoli
        '
        Me.LBL_PanArticoli.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LBL_PanArticoli.AutoSize = True
        Me.LBL_PanArticoli.BackColor = System.Drawing.Color.White
        Me.LBL_PanArticoli.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.LBL_PanArticoli.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LBL_PanArticoli.Location = New System.Drawing.Point(24, 3)
        Me.LBL_PanArticoli.Name = "LBL_PanArticoli"
        Me.LBL_PanArticoli.Size = New System.Drawing.Size(52, 17)
        Me.LBL_PanArticoli.TabIndex = 1
        Me.LBL_PanArticoli.Text = "Articoli"
        '
        'PanelAllegati
        '
        Me.PanelAllegati.Controls.Add(Me.LBL_PanAllegati)
        Me.PanelAllegati.Location = New System.Drawing.Point(712, 88)
        Me.PanelAllegati.Name = "PanelAllegati"
        Me.PanelAllegati.Size = New System.Drawing.Size(100, 23)
        Me.PanelAllegati.TabIndex = 772
        '
        'LBL_PanAllegati
        '
        Me.LBL_PanAllegati.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LBL_PanAllegati.AutoSize = True
        Me.LBL_PanAllegati.BackColor = System.Drawing.Color.White
        Me.LBL_PanAllegati.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.LBL_PanAllegati.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.LBL_PanAllegati.Location = New System.Drawing.Point(22, 3)
        Me.LBL_PanAllegati.Name = "LBL_PanAllegati"
        Me.LBL_PanAllegati.Size = New System.Drawing.Size(57, 17)
        Me.LBL_PanAllegati.TabIndex = 1
        Me.LBL_PanAllegati.Text = "Allegati"
        '
        'prgBarAssociaArticoli
        '
        Me.prgBarAssociaArticoli.Location = New System.Drawing.Point(827, 60)
        Me.prgBarAssociaArticoli.Name = "prgBarAssociaArticoli"
        Me.prgBarAssociaArticoli.Size = New System.Drawing.Size(237, 10)
        Me.prgBarAssociaArticoli.TabIndex = 631
        '
        'btnAssociaTuttiArticoli
        '
        Me.btnAssociaTuttiArticoli.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAssociaTuttiArticoli.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAssociaTuttiArticoli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAssociaTuttiArticoli.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAssociaTuttiArticoli.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAssociaTuttiArticoli.ForeColor = System.Drawing.Color.Black
        Me.btnAssociaTuttiArticoli.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAssociaTuttiArticoli.Location = New System.Drawing.Point(827, 15)
        Me.btnAssociaTuttiArticoli.Name = "btnAssociaTuttiArticoli"
        Me.btnAssociaTuttiArticoli.Size = New System.Drawing.Size(110, 40)
        Me.btnAssociaTuttiArticoli.TabIndex = 630
        Me.btnAssociaTuttiArticoli.Text = "Associa tutti gli articoli"
        Me.btnAssociaTuttiArticoli.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAssociaTuttiArticoli.UseVisualStyleBackColor = False

        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1117, 691)
        Me.Controls.Add(Me.PanelAllegati)
        Me.Controls.Add(Me.PanelArticoli)
        Me.Controls.Add(Me.PanelFatturazione)
        Me.Controls.Add(Me.PanelStatistiche)
        Me.Controls.Add(Me.PanelPagamenti)
        Me.Controls.Add(Me.PanelDocumenti)
        Me.Controls.Add(Me.PanelAnagrafica)
        Me.Controls.Add(Me.PanelBTnPanel)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.panRicerca)
        Me.Controls.Add(Me.TabClienti)
        Me.Controls.Add(Me.panPulsanti)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FrmAnagrafiche"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmAnagrafiche"
        Me.panPulsanti.ResumeLayout(False)
        Me.TabClienti.ResumeLayout(False)
        Me.TabAnagrafica.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.SkDatiPersonali.ResumeLayout(False)
        Me.TabModPagamento.ResumeLayout(False)
        Me.TabModPagamento.PerformLayout()
        Me.TabInfoBancarie.ResumeLayout(False)
        Me.TabInfoBancarie.PerformLayout()
        Me.TabDestMerce.ResumeLayout(False)
        Me.TabDestMerce.PerformLayout()
        Me.TabDatiPersonali.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabAltreInformazioni.ResumeLayout(False)
        Me.TabAltreInformazioni.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.grpCentroDiCostoAssociato.ResumeLayout(False)
        Me.grpCentroDiCostoAssociato.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.panImpostazioniFattPAEstero.ResumeLayout(False)
        Me.panImpostazioniFattPAEstero.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabFatture.ResumeLayout(False)
        Me.TabFatture.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.grp_filtri_elencoDoc.ResumeLayout(False)
        Me.grp_filtri_elencoDoc.PerformLayout()
        CType(Me.dgElencoDoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagamenti.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.dgPagamenti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.TabFatturazione.ResumeLayout(False)
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        CType(Me.dgDichiarazioni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabStatisticheVendita.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        CType(Me.dgVendite, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panVenduto.ResumeLayout(False)
        Me.panVenduto.PerformLayout()
        Me.gruppoFiltraVendite.ResumeLayout(False)
        Me.gruppoFiltraVendite.PerformLayout()
        Me.panDateRicerca.ResumeLayout(False)
        Me.TabArticoliAssociati.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.dgArticoliAssociati, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.dgElencoArticoliAcquistati, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAllegati.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.GroupBox18.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.dgFileAllegati, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextTipoDoc.ResumeLayout(False)
        Me.panRicerca.ResumeLayout(False)
        Me.panRicerca.PerformLayout()
        CType(Me.TabStatoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelAnagrafica.ResumeLayout(False)
        Me.PanelAnagrafica.PerformLayout()
        Me.PanelDocumenti.ResumeLayout(False)
        Me.PanelDocumenti.PerformLayout()
        Me.PanelPagamenti.ResumeLayout(False)
        Me.PanelPagamenti.PerformLayout()
        Me.PanelStatistiche.ResumeLayout(False)
        Me.PanelStatistiche.PerformLayout()
        Me.PanelFatturazione.ResumeLayout(False)
        Me.PanelFatturazione.PerformLayout()
        Me.PanelArticoli.ResumeLayout(False)
        Me.PanelArticoli.PerformLayout()
        Me.PanelAllegati.ResumeLayout(False)
        Me.PanelAllegati.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
