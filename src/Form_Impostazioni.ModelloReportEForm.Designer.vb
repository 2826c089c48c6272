Partial Class Form_Impostazioni
    Inherits System.Windows.Forms.Form

    'Nota: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.opzVisPrezziInskinterventi.TabIndex = 901
        Me.opzVisPrezziInskinterventi.Text = "Visualizza Prezzi in Scheda Interventi"
        Me.opzVisPrezziInskinterventi.UseVisualStyleBackColor = False
        Me.frecciaMod2.AutoSize = True
        Me.frecciaMod2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.frecciaMod2.Location = New System.Drawing.Point(83, 70)
        Me.frecciaMod2.Name = "frecciaMod2"
        Me.frecciaMod2.Size = New System.Drawing.Size(19, 13)
        Me.frecciaMod2.TabIndex = 731
        Me.frecciaMod2.Text = "->"
        Me.opzModReport4.AutoSize = True
        Me.opzModReport4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzModReport4.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzModReport4.ForeColor = System.Drawing.Color.DarkBlue
        Me.opzModReport4.Location = New System.Drawing.Point(9, 88)
        Me.opzModReport4.Name = "opzModReport4"
        Me.opzModReport4.Size = New System.Drawing.Size(74, 17)
        Me.opzModReport4.TabIndex = 733
        Me.opzModReport4.Text = "Modello3"
        Me.opzModReport4.UseVisualStyleBackColor = True
        Me.frecciaMod4.AutoSize = True
        Me.frecciaMod4.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.frecciaMod4.Location = New System.Drawing.Point(83, 91)
        Me.frecciaMod4.Name = "frecciaMod4"
        Me.frecciaMod4.Size = New System.Drawing.Size(19, 13)
        Me.frecciaMod4.TabIndex = 734
        Me.frecciaMod4.Text = "->"
        Me.opzPreventiviVenditaMod4.AutoSize = True
        Me.opzPreventiviVenditaMod4.BackColor = System.Drawing.Color.Transparent
        Me.opzPreventiviVenditaMod4.Checked = True
        Me.opzPreventiviVenditaMod4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.opzPreventiviVenditaMod4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzPreventiviVenditaMod4.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzPreventiviVenditaMod4.Location = New System.Drawing.Point(387, 222)
        Me.opzPreventiviVenditaMod4.Name = "opzPreventiviVenditaMod4"
        Me.opzPreventiviVenditaMod4.Size = New System.Drawing.Size(113, 17)
        Me.opzPreventiviVenditaMod4.TabIndex = 743
        Me.opzPreventiviVenditaMod4.Text = "Includi Preventivi"
        Me.opzPreventiviVenditaMod4.UseVisualStyleBackColor = False
        Me.opzPreventiviVenditaMod4.Visible = False
        Me.txtRowsEnter.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtRowsEnter.Location = New System.Drawing.Point(670, 24)
        Me.txtRowsEnter.Name = "txtRowsEnter"
        Me.txtRowsEnter.Size = New System.Drawing.Size(43, 22)
        Me.txtRowsEnter.TabIndex = 897
        Me.txtRowsEnter.Visible = False
        Me.opzStampaRatePagInFatt.AutoSize = True
        Me.opzStampaRatePagInFatt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzStampaRatePagInFatt.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzStampaRatePagInFatt.Location = New System.Drawing.Point(9, 222)
        Me.opzStampaRatePagInFatt.Name = "opzStampaRatePagInFatt"
        Me.opzStampaRatePagInFatt.Size = New System.Drawing.Size(147, 17)
        Me.opzStampaRatePagInFatt.TabIndex = 732
        Me.opzStampaRatePagInFatt.Text = "Stampa Rate Pagamenti"
        Me.opzStampaRatePagInFatt.UseVisualStyleBackColor = False
        Me.opzOrdiniVenditaMod4.AutoSize = True
        Me.opzOrdiniVenditaMod4.BackColor = System.Drawing.Color.Transparent
        Me.opzOrdiniVenditaMod4.Checked = True
        Me.opzOrdiniVenditaMod4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.opzOrdiniVenditaMod4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzOrdiniVenditaMod4.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzOrdiniVenditaMod4.Location = New System.Drawing.Point(387, 184)
        Me.opzOrdiniVenditaMod4.Name = "opzOrdiniVenditaMod4"
        Me.opzOrdiniVenditaMod4.Size = New System.Drawing.Size(97, 17)
        Me.opzOrdiniVenditaMod4.TabIndex = 742
        Me.opzOrdiniVenditaMod4.Text = "Includi Ordini"
        Me.opzOrdiniVenditaMod4.UseVisualStyleBackColor = False
        Me.opzOrdiniVenditaMod4.Visible = False
        Me.opzDDTMod4.AutoSize = True
        Me.opzDDTMod4.BackColor = System.Drawing.Color.Transparent
        Me.opzDDTMod4.Checked = True
        Me.opzDDTMod4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.opzDDTMod4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzDDTMod4.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzDDTMod4.Location = New System.Drawing.Point(387, 146)
        Me.opzDDTMod4.Name = "opzDDTMod4"
        Me.opzDDTMod4.Size = New System.Drawing.Size(85, 17)
        Me.opzDDTMod4.TabIndex = 740
        Me.opzDDTMod4.Text = "Includi DDT"
        Me.opzDDTMod4.UseVisualStyleBackColor = False
        Me.opzDDTMod4.Visible = False
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Informazioni. "
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn1.HeaderText = "Cod. Art."
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn2.HeaderText = "Descrizione"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.HeaderText = "Prezzo"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        DataGridViewCellStyle2.NullValue = "0"
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn4.HeaderText = "N."
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn4.Width = 30
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn5.HeaderText = "Nome Listino"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn6.HeaderText = "ID Prz Base"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn6.Visible = False
        Me.DataGridViewTextBoxColumn6.Width = 50
        DataGridViewCellStyle3.NullValue = "Non associato"
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn7.HeaderText = "ID Aliquota Associata"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn7.Visible = False
        Me.DataGridViewTextBoxColumn7.Width = 140
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = "0"
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn8.HeaderText = "Ricarico"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn8.Width = 50
        DataGridViewCellStyle5.Format = "N1"
        DataGridViewCellStyle5.NullValue = "0"
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn9.HeaderText = "Sconto"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn9.Width = 50
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "IDTipoDocumento"
        Me.DataGridViewTextBoxColumn10.HeaderText = "IDTipoDocumento"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Visible = False
        Me.DataGridViewTextBoxColumn11.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "Descrizione"
        Me.DataGridViewTextBoxColumn11.HeaderText = "Tipo Documento"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TabellaCodiciIvaBindingSource.DataMember = "TabellaCodiciIva"
        Me.TabellaCodiciIvaBindingSource.DataSource = Me.DataSet1
        Me.DataSet1.DataSetName = "DataSet1"
        Me.DataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        Me.TabellaCodiciIvaTableAdapter.ClearBeforeFill = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(999, 714)
        Me.Controls.Add(Me.TabPannelloImpostazioni)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Impostazioni"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Impostazioni"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TabImpostazioneListini.ResumeLayout(False)
        Me.TabImpostazioneListini.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        CType(Me.dgListiniPrezzi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabImpostazioni.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabParametriArticoli.ResumeLayout(False)
        Me.Panel25.ResumeLayout(False)
        Me.Panel25.PerformLayout()
        Me.Panel23.ResumeLayout(False)
        Me.Panel23.PerformLayout()
        Me.Panel22.ResumeLayout(False)
        Me.Panel22.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        Me.TabParametrigenerali.ResumeLayout(False)
        Me.Panel26.ResumeLayout(False)
        Me.Panel26.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.panServizioWeb.ResumeLayout(False)
        Me.panServizioWeb.PerformLayout()
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.panAvvioProgramma.ResumeLayout(False)
        Me.panAvvioProgramma.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.TabPagamentiPredefVb.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        CType(Me.dgTestDoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.TabBarcode.ResumeLayout(False)
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        Me.panSpecBarcode.ResumeLayout(False)
        CType(Me.imgBarcode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAnagrafica.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPannelloImpostazioni.ResumeLayout(False)
        Me.TabImpostazioniDoc.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPageDoc.ResumeLayout(False)
        CType(Me.dgElencoDoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel20.ResumeLayout(False)
        Me.Panel20.PerformLayout()
        Me.Panel35.ResumeLayout(False)
        Me.Panel35.PerformLayout()
        Me.pan_RegCassa.ResumeLayout(False)
        Me.pan_RegCassa.PerformLayout()
        Me.pan_opzRegFattFornitore.ResumeLayout(False)
        Me.pan_opzRegFattFornitore.PerformLayout()
        Me.TabParametriReport.ResumeLayout(False)
        Me.TabParametriReport.PerformLayout()
        CType(Me.imgLogoPieModRep4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabellaCodiciIvaBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
