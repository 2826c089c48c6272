Partial Class Form_Impostazioni
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice. 
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Me.chkHiddenColOrdV.Size = New System.Drawing.Size(283, 17)
        Me.chkHiddenColOrdV.TabIndex = 935
        Me.chkHiddenColOrdV.Text = "Non mostrare Prezzi vendita, Iva, sconto e Importo"
        Me.chkHiddenColOrdV.UseVisualStyleBackColor = False
        Me.chkHiddenColOrdV.Visible = False
        '
        'txtIntestazioneDocStampa
        '
        Me.txtIntestazioneDocStampa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtIntestazioneDocStampa.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtIntestazioneDocStampa.Location = New System.Drawing.Point(7, 22)
        Me.txtIntestazioneDocStampa.Name = "txtIntestazioneDocStampa"
        Me.txtIntestazioneDocStampa.Size = New System.Drawing.Size(374, 22)
        Me.txtIntestazioneDocStampa.TabIndex = 770
        '
        'chkModalitàTouch
        '
        Me.chkModalitàTouch.AutoSize = True
        Me.chkModalitàTouch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkModalitàTouch.Enabled = False
        Me.chkModalitàTouch.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.chkModalitàTouch.Location = New System.Drawing.Point(500, 96)
        Me.chkModalitàTouch.Name = "chkModalitàTouch"
        Me.chkModalitàTouch.Size = New System.Drawing.Size(153, 17)
        Me.chkModalitàTouch.TabIndex = 934
        Me.chkModalitàTouch.Text = "V. Banco Modalità Touch"
        Me.chkModalitàTouch.UseVisualStyleBackColor = False
        '
        'chkStessaNumerazFatture
        '
        Me.chkStessaNumerazFatture.AutoSize = True
        Me.chkStessaNumerazFatture.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkStessaNumerazFatture.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.chkStessaNumerazFatture.Location = New System.Drawing.Point(7, 250)
        Me.chkStessaNumerazFatture.Name = "chkStessaNumerazFatture"
        Me.chkStessaNumerazFatture.Size = New System.Drawing.Size(336, 17)
        Me.chkStessaNumerazFatture.TabIndex = 933
        Me.chkStessaNumerazFatture.Text = "Utilizza stessa numerazione delle Fatture per le Note Credito"
        Me.chkStessaNumerazFatture.UseVisualStyleBackColor = False
        '
        'chkSalvaModifDocSenzaConferma
        '
        Me.chkSalvaModifDocSenzaConferma.AutoSize = True
        Me.chkSalvaModifDocSenzaConferma.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkSalvaModifDocSenzaConferma.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.chkSalvaModifDocSenzaConferma.Location = New System.Drawing.Point(7, 228)
        Me.chkSalvaModifDocSenzaConferma.Name = "chkSalvaModifDocSenzaConferma"
        Me.chkSalvaModifDocSenzaConferma.Size = New System.Drawing.Size(331, 17)
        Me.chkSalvaModifDocSenzaConferma.TabIndex = 924
        Me.chkSalvaModifDocSenzaConferma.Text = "Salva modifiche al documento alla chiusura senza conferma"
        Me.chkSalvaModifDocSenzaConferma.UseVisualStyleBackColor = False
        '
        'opzVisColNumColli
        '
        Me.opzVisColNumColli.AutoSize = True
        Me.opzVisColNumColli.BackColor = System.Drawing.Color.Transparent
        Me.opzVisColNumColli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzVisColNumColli.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzVisColNumColli.Location = New System.Drawing.Point(500, 140)
        Me.opzVisColNumColli.Name = "opzVisColNumColli"
        Me.opzVisColNumColli.Size = New System.Drawing.Size(214, 17)
        Me.opzVisColNumColli.TabIndex = 923
        Me.opzVisColNumColli.Text = "Visualizza Num. Colli nel Documento"
        Me.opzVisColNumColli.UseVisualStyleBackColor = False
        '
        'txtNoteGenPredef
        '
        Me.txtNoteGenPredef.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtNoteGenPredef.Location = New System.Drawing.Point(384, 403)
        Me.txtNoteGenPredef.Multiline = True
        Me.txtNoteGenPredef.Name = "txtNoteGenPredef"
        Me.txtNoteGenPredef.Size = New System.Drawing.Size(294, 54)
        Me.txtNoteGenPredef.TabIndex = 3
        '
        'lblInsNoteAggiuntive
        '
        Me.lblInsNoteAggiuntive.AutoSize = True
        Me.lblInsNoteAggiuntive.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblInsNoteAggiuntive.Location = New System.Drawing.Point(381, 387)
        Me.lblInsNoteAggiuntive.Name = "lblInsNoteAggiuntive"
        Me.lblInsNoteAggiuntive.Size = New System.Drawing.Size(154, 13)
        Me.lblInsNoteAggiuntive.TabIndex = 749
        Me.lblInsNoteAggiuntive.Text = "Inserimento Note aggiuntive"
        Me.lblInsNoteAggiuntive.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'del_noteAggiuntive
        '
        Me.del_noteAggiuntive.AutoSize = True
        Me.del_noteAggiuntive.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.del_noteAggiuntive.Location = New System.Drawing.Point(630, 387)
        Me.del_noteAggiuntive.Name = "del_noteAggiuntive"
        Me.del_noteAggiuntive.Size = New System.Drawing.Size(50, 13)
        Me.del_noteAggiuntive.TabIndex = 753
        Me.del_noteAggiuntive.TabStop = True
        Me.del_noteAggiuntive.Text = "Cancella"
        '
        'lblInsNotePiePagina
        '
        Me.lblInsNotePiePagina.AutoSize = True
        Me.lblInsNotePiePagina.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblInsNotePiePagina.Location = New System.Drawing.Point(6, 387)
        Me.lblInsNotePiePagina.Name = "lblInsNotePiePagina"
        Me.lblInsNotePiePagina.Size = New System.Drawing.Size(176, 13)
        Me.lblInsNotePiePagina.TabIndex = 746
        Me.lblInsNotePiePagina.Text = "Inserimento Note a piè di pagina"
        Me.lblInsNotePiePagina.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btnNoteGenerali
        '
        Me.btnNoteGenerali.BackColor = System.Drawing.Color.GhostWhite
        Me.btnNoteGenerali.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnNoteGenerali.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNoteGenerali.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNoteGenerali.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnNoteGenerali.Image = Global.ObveVik.My.Resources.Resources.w10_search_25px
        Me.btnNoteGenerali.Location = New System.Drawing.Point(682, 427)
        Me.btnNoteGenerali.Name = "btnNoteGenerali"
        Me.btnNoteGenerali.Size = New System.Drawing.Size(30, 30)
        Me.btnNoteGenerali.TabIndex = 750
        Me.btnNoteGenerali.TabStop = False
        Me.btnNoteGenerali.UseVisualStyleBackColor = False
        '
        'lblListinoPredef
        '
        Me.lblListinoPredef.AutoSize = True
        Me.lblListinoPredef.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblListinoPredef.Location = New System.Drawing.Point(304, 47)
        Me.lblListinoPredef.Name = "lblListinoPredef"
        Me.lblListinoPredef.Size = New System.Drawing.Size(101, 13)
        Me.lblListinoPredef.TabIndex = 920
        Me.lblListinoPredef.Text = "Listino Predefinito"
        '
        'btnGestReparti
        '
        Me.btnGestReparti.BackColor = System.Drawing.Color.GhostWhite
        Me.btnGestReparti.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnGestReparti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGestReparti.Enabled = False
        Me.btnGestReparti.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnGestReparti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGestReparti.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnGestReparti.ForeColor = System.Drawing.Color.Black
        Me.btnGestReparti.Location = New System.Drawing.Point(466, 3)
        Me.btnGestReparti.Name = "btnGestReparti"
        Me.btnGestReparti.Size = New System.Drawing.Size(210, 31)
        Me.btnGestReparti.TabIndex = 919
        Me.btnGestReparti.Text = "Gestione Reparti Vendita a Banco"
        Me.btnGestReparti.UseVisualStyleBackColor = False
        '
        'txtNotePredefPiePagina
        '
        Me.txtNotePredefPiePagina.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtNotePredefPiePagina.Location = New System.Drawing.Point(9, 403)
        Me.txtNotePredefPiePagina.Multiline = True
        Me.txtNotePredefPiePagina.Name = "txtNotePredefPiePagina"
        Me.txtNotePredefPiePagina.Size = New System.Drawing.Size(332, 52)
        Me.txtNotePredefPiePagina.TabIndex = 2
        '
        'pan_RegCassa
        '
        Me.pan_RegCassa.Controls.Add(Me.btnSelCassa)
        Me.pan_RegCassa.Controls.Add(Me.Label183)
        Me.pan_RegCassa.Controls.Add(Me.txtIDCassa)
        Me.pan_RegCassa.Controls.Add(Me.cmbModRegCassa)
        Me.pan_RegCassa.Controls.Add(Me.Label182)
        Me.pan_RegCassa.Controls.Add(Me.Label181)
        Me.pan_RegCassa.Controls.Add(Me.cmbPortaCom)
        Me.pan_RegCassa.Controls.Add(Me.Label29)
        Me.pan_RegCassa.Controls.Add(Me.txtCodAttivazioneECR)
        Me.pan_RegCassa.Controls.Add(Me.txtPercorsoECR)
        Me.pan_RegCassa.Controls.Add(Me.Label28)
        Me.pan_RegCassa.Controls.Add(Me.btnPathFileScontrino)
        Me.pan_RegCassa.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.pan_RegCassa.Location = New System.Drawing.Point(3, 462)
        Me.pan_RegCassa.Name = "pan_RegCassa"
        Me.pan_RegCassa.Size = New System.Drawing.Size(719, 99)
        Me.pan_RegCassa.TabIndex = 918
        '
        'btnSelCassa
        '
        Me.btnSelCassa.BackColor = System.Drawing.Color.GhostWhite
        Me.btnSelCassa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSelCassa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSelCassa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelCassa.Image = Global.ObveVik.My.Resources.Resources.w10_search_25px
        Me.btnSelCassa.Location = New System.Drawing.Point(681, 15)
        Me.btnSelCassa.Name = "btnSelCassa"
        Me.btnSelCassa.Size = New System.Drawing.Size(30, 30)
        Me.btnSelCassa.TabIndex = 924
        Me.btnSelCassa.TabStop = False
        Me.btnSelCassa.UseVisualStyleBackColor = False
        '
        'Label183
        '
        Me.Label183.AutoSize = True
        Me.Label183.Location = New System.Drawing.Point(404, 3)
        Me.Label183.Name = "Label183"
        Me.Label183.Size = New System.Drawing.Size(106, 13)
        Me.Label183.TabIndex = 922
        Me.Label183.Text = "Identificativo Cassa"
        '
        'txtIDCassa
        '
        Me.txtIDCassa.Location = New System.Drawing.Point(407, 19)
        Me.txtIDCassa.Name = "txtIDCassa"
        Me.txtIDCassa.Size = New System.Drawing.Size(267, 22)
        Me.txtIDCassa.TabIndex = 921
        '
        'cmbModRegCassa
        '
        Me.cmbModRegCassa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbModRegCassa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbModRegCassa.FormattingEnabled = True
        Me.cmbModRegCassa.Items.AddRange(New Object() {"", "CUSTOM", "DITRON", "EPSON", "OLIVETTI"})
        Me.cmbModRegCassa.Location = New System.Drawing.Point(6, 19)
        Me.cmbModRegCassa.Name = "cmbModRegCassa"
        Me.cmbModRegCassa.Size = New System.Drawing.Size(321, 21)
        Me.cmbModRegCassa.TabIndex = 919
        '
        'Label182
        '
        Me.Label182.AutoSize = True
        Me.Label182.Location = New System.Drawing.Point(3, 3)
        Me.Label182.Name = "Label182"
        Me.Label182.Size = New System.Drawing.Size(326, 13)
        Me.Label182.TabIndex = 920
        Me.Label182.Text = "Modelli Reg.Cassa (per Specifiche obbligatorie file di scambio)"
        '
        'Label181
        '
        Me.Label181.AutoSize = True
        Me.Label181.Location = New System.Drawing.Point(331, 3)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(63, 13)
        Me.Label181.TabIndex = 918
        Me.Label181.Text = "Porta COM"
        '
        'cmbPortaCom
        '
        Me.cmbPortaCom.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbPortaCom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPortaCom.FormattingEnabled = True
        Me.cmbPortaCom.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8"})
        Me.cmbPortaCom.Location = New System.Drawing.Point(333, 19)
        Me.cmbPortaCom.Name = "cmbPortaCom"
        Me.cmbPortaCom.Size = New System.Drawing.Size(69, 21)
        Me.cmbPortaCom.TabIndex = 917
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(3, 46)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(247, 13)
        Me.Label29.TabIndex = 916
        Me.Label29.Text = "Codice di Attivazione relativo al N° di Matricola"
        '
        'txtCodAttivazioneECR
        '
        Me.txtCodAttivazioneECR.Location = New System.Drawing.Point(6, 63)
        Me.txtCodAttivazioneECR.Name = "txtCodAttivazioneECR"
        Me.txtCodAttivazioneECR.Size = New System.Drawing.Size(287, 22)
        Me.txtCodAttivazioneECR.TabIndex = 915
        '
        'txtPercorsoECR
        '
        Me.txtPercorsoECR.Location = New System.Drawing.Point(317, 63)
        Me.txtPercorsoECR.Name = "txtPercorsoECR"
        Me.txtPercorsoECR.Size = New System.Drawing.Size(357, 22)
        Me.txtPercorsoECR.TabIndex = 912
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(314, 46)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(256, 15)
        Me.Label28.TabIndex = 914
        Me.Label28.Text = "Imposta il percorso del file dello scontrino:"
        '
        'btnPathFileScontrino
        '
        Me.btnPathFileScontrino.BackColor = System.Drawing.Color.GhostWhite
        Me.btnPathFileScontrino.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPathFileScontrino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPathFileScontrino.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPathFileScontrino.Image = Global.ObveVik.My.Resources.Resources.w10_search_25px
        Me.btnPathFileScontrino.Location = New System.Drawing.Point(681, 59)
        Me.btnPathFileScontrino.Name = "btnPathFileScontrino"
        Me.btnPathFileScontrino.Size = New System.Drawing.Size(30, 30)
        Me.btnPathFileScontrino.TabIndex = 913
        Me.btnPathFileScontrino.TabStop = False
        Me.btnPathFileScontrino.UseVisualStyleBackColor = False
        '
        'chk_AggPrzAcq
        '
        Me.chk_AggPrzAcq.AutoSize = True
        Me.chk_AggPrzAcq.Checked = True
        Me.chk_AggPrzAcq.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_AggPrzAcq.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_AggPrzAcq.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.chk_AggPrzAcq.Location = New System.Drawing.Point(7, 206)
        Me.chk_AggPrzAcq.Name = "chk_AggPrzAcq"
        Me.chk_AggPrzAcq.Size = New System.Drawing.Size(443, 17)
        Me.chk_AggPrzAcq.TabIndex = 917
        Me.chk_AggPrzAcq.Text = "Aggiorna il prezzo acquisto alla registrazione del documento di carico magazzino"
        Me.chk_AggPrzAcq.UseVisualStyleBackColor = True
        '
        'opzMOstraSkInteroVB
        '
        Me.opzMOstraSkInteroVB.AutoSize = True
        Me.opzMOstraSkInteroVB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzMOstraSkInteroVB.Enabled = False
        Me.opzMOstraSkInteroVB.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzMOstraSkInteroVB.Location = New System.Drawing.Point(500, 118)
        Me.opzMOstraSkInteroVB.Name = "opzMOstraSkInteroVB"
        Me.opzMOstraSkInteroVB.Size = New System.Drawing.Size(190, 17)
        Me.opzMOstraSkInteroVB.TabIndex = 916
        Me.opzMOstraSkInteroVB.Text = "Schermo Intero Vendita a Banco"
        Me.opzMOstraSkInteroVB.UseVisualStyleBackColor = False
        Me.opzMOstraSkInteroVB.Visible = False
        '
        'lnkCancPagPredVB
        '
        Me.lnkCancPagPredVB.AutoSize = True
        Me.lnkCancPagPredVB.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lnkCancPagPredVB.Location = New System.Drawing.Point(624, 46)
        Me.lnkCancPagPredVB.Name = "lnkCancPagPredVB"
        Me.lnkCancPagPredVB.Size = New System.Drawing.Size(50, 13)
        Me.lnkCancPagPredVB.TabIndex = 915
        Me.lnkCancPagPredVB.TabStop = True
        Me.lnkCancPagPredVB.Text = "Cancella"
        '
        'btnPagPredefVB
        '
        Me.btnPagPredefVB.BackColor = System.Drawing.Color.GhostWhite
        Me.btnPagPredefVB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPagPredefVB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPagPredefVB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPagPredefVB.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnPagPredefVB.Image = Global.ObveVik.My.Resources.Resources.w10_search_25px
        Me.btnPagPredefVB.Location = New System.Drawing.Point(681, 58)
        Me.btnPagPredefVB.Name = "btnPagPredefVB"
        Me.btnPagPredefVB.Size = New System.Drawing.Size(30, 30)
        Me.btnPagPredefVB.TabIndex = 914
        Me.btnPagPredefVB.TabStop = False
        Me.btnPagPredefVB.UseVisualStyleBackColor = False
        '
        'lblPagPredefVB
        '
        Me.lblPagPredefVB.AutoSize = True
        Me.lblPagPredefVB.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblPagPredefVB.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblPagPredefVB.Location = New System.Drawing.Point(463, 46)
        Me.lblPagPredefVB.Name = "lblPagPredefVB"
        Me.lblPagPredefVB.Size = New System.Drawing.Size(125, 13)
        Me.lblPagPredefVB.TabIndex = 913
        Me.lblPagPredefVB.Text = "Pagamento Predefinito"
        Me.lblPagPredefVB.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmbPagPredefVB
        '
        Me.cmbPagPredefVB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbPagPredefVB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbPagPredefVB.BackColor = System.Drawing.Color.Lavender
        Me.cmbPagPredefVB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbPagPredefVB.DisplayMember = "Descrizione"
        Me.cmbPagPredefVB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPagPredefVB.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmbPagPredefVB.FormattingEnabled = True
        Me.cmbPagPredefVB.Location = New System.Drawing.Point(466, 63)
        Me.cmbPagPredefVB.Name = "cmbPagPredefVB"
        Me.cmbPagPredefVB.Size = New System.Drawing.Size(210, 21)
        Me.cmbPagPredefVB.TabIndex = 912
        '
        'opzNascondiDataProdLotto
        '
        Me.opzNascondiDataProdLotto.AutoSize = True
        Me.opzNascondiDataProdLotto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzNascondiDataProdLotto.Enabled = False
        Me.opzNascondiDataProdLotto.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzNascondiDataProdLotto.Location = New System.Drawing.Point(7, 184)
        Me.opzNascondiDataProdLotto.Name = "opzNascondiDataProdLotto"
        Me.opzNascondiDataProdLotto.Size = New System.Drawing.Size(397, 17)
        Me.opzNascondiDataProdLotto.TabIndex = 899
        Me.opzNascondiDataProdLotto.Text = "(D.D.T.) Non visualizzare Data Produzione lotto nella descrizione Articolo"
        Me.opzNascondiDataProdLotto.UseVisualStyleBackColor = True
        '
        'opzNascondiDataScadLotto
        '
        Me.opzNascondiDataScadLotto.AutoSize = True
        Me.opzNascondiDataScadLotto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzNascondiDataScadLotto.Enabled = False
        Me.opzNascondiDataScadLotto.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzNascondiDataScadLotto.Location = New System.Drawing.Point(7, 162)
        Me.opzNascondiDataScadLotto.Name = "opzNascondiDataScadLotto"
        Me.opzNascondiDataScadLotto.Size = New System.Drawing.Size(397, 17)
        Me.opzNascondiDataScadLotto.TabIndex = 898
        Me.opzNascondiDataScadLotto.Text = "(D.D.T.) non visualizzare Data di scadenza lotto nella descrizione Articolo"
        Me.opzNascondiDataScadLotto.UseVisualStyleBackColor = True
        '
        'pan_opzRegFattFornitore
        '
        Me.pan_opzRegFattFornitore.BackColor = System.Drawing.SystemColors.Info
        Me.pan_opzRegFattFornitore.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_opzRegFattFornitore.Controls.Add(Me.opzPrezziEScontiAcqDaFattura)
        Me.pan_opzRegFattFornitore.Controls.Add(Me.opzPrezziEScontiAcqDaMovimenti)
        Me.pan_opzRegFattFornitore.Controls.Add(Me.opzPrezziEScontiAcqDaAnagrafica)
        Me.pan_opzRegFattFornitore.Controls.Add(Me.Label175)
        Me.pan_opzRegFattFornitore.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.pan_opzRegFattFornitore.Location = New System.Drawing.Point(9, 299)
        Me.pan_opzRegFattFornitore.Name = "pan_opzRegFattFornitore"
        Me.pan_opzRegFattFornitore.Size = New System.Drawing.Size(702, 78)
        Me.pan_opzRegFattFornitore.TabIndex = 6
        Me.pan_opzRegFattFornitore.Visible = False
        '
        'opzPrezziEScontiAcqDaFattura
        '
        Me.opzPrezziEScontiAcqDaFattura.AutoSize = True
        Me.opzPrezziEScontiAcqDaFattura.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzPrezziEScontiAcqDaFattura.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzPrezziEScontiAcqDaFattura.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opzPrezziEScontiAcqDaFattura.Location = New System.Drawing.Point(327, 21)
        Me.opzPrezziEScontiAcqDaFattura.Name = "opzPrezziEScontiAcqDaFattura"
        Me.opzPrezziEScontiAcqDaFattura.Size = New System.Drawing.Size(306, 19)
        Me.opzPrezziEScontiAcqDaFattura.TabIndex = 725
        Me.opzPrezziEScontiAcqDaFattura.Text = "Carica prezzi e sconti dall'ultima fattura del fornitore"
        Me.opzPrezziEScontiAcqDaFattura.UseVisualStyleBackColor = True
        '
        'opzPrezziEScontiAcqDaMovimenti
        '
        Me.opzPrezziEScontiAcqDaMovimenti.AutoSize = True
        Me.opzPrezziEScontiAcqDaMovimenti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzPrezziEScontiAcqDaMovimenti.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzPrezziEScontiAcqDaMovimenti.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opzPrezziEScontiAcqDaMovimenti.Location = New System.Drawing.Point(5, 21)
        Me.opzPrezziEScontiAcqDaMovimenti.Name = "opzPrezziEScontiAcqDaMovimenti"
        Me.opzPrezziEScontiAcqDaMovimenti.Size = New System.Drawing.Size(278, 19)
        Me.opzPrezziEScontiAcqDaMovimenti.TabIndex = 723
        Me.opzPrezziEScontiAcqDaMovimenti.Text = "Carica prezzo e sconti da qualsiasi movimento"
        Me.opzPrezziEScontiAcqDaMovimenti.UseVisualStyleBackColor = True
        '
        'opzPrezziEScontiAcqDaAnagrafica
        '
        Me.opzPrezziEScontiAcqDaAnagrafica.AutoSize = True
        Me.opzPrezziEScontiAcqDaAnagrafica.Checked = True
        Me.opzPrezziEScontiAcqDaAnagrafica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzPrezziEScontiAcqDaAnagrafica.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzPrezziEScontiAcqDaAnagrafica.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opzPrezziEScontiAcqDaAnagrafica.Location = New System.Drawing.Point(3, 42)
        Me.opzPrezziEScontiAcqDaAnagrafica.Name = "opzPrezziEScontiAcqDaAnagrafica"
        Me.opzPrezziEScontiAcqDaAnagrafica.Size = New System.Drawing.Size(322, 34)
        Me.opzPrezziEScontiAcqDaAnagrafica.TabIndex = 724
        Me.opzPrezziEScontiAcqDaAnagrafica.TabStop = True
        Me.opzPrezziEScontiAcqDaAnagrafica.Text = "Carica ultimo prezzo acquisto da qualsiasi movimento " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "e sconti dall'ana" &
    "grafica fornitore" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.opzPrezziEScontiAcqDaAnagrafica.UseVisualStyleBackColor = True
        '
        'Label175
        '
        Me.Label175.AutoSize = True
        Me.Label175.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label175.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label175.Location = New System.Drawing.Point(4, 4)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(217, 13)
        Me.Label175.TabIndex = 719
        Me.Label175.Text = "Inserimento dei prezzi in registrazione fattura:"
        '
        'bitNonVisTotIvatiInStampa
        '
        Me.bitNonVisTotIvatiInStampa.AutoSize = True
        Me.bitNonVisTotIvatiInStampa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bitNonVisTotIvatiInStampa.Enabled = False
        Me.bitNonVisTotIvatiInStampa.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.bitNonVisTotIvatiInStampa.Location = New System.Drawing.Point(7, 140)
        Me.bitNonVisTotIvatiInStampa.Name = "bitNonVisTotIvatiInStampa"
        Me.bitNonVisTotIvatiInStampa.Size = New System.Drawing.Size(257, 17)
        Me.bitNonVisTotIvatiInStampa.TabIndex = 588
        Me.bitNonVisTotIvatiInStampa.Text = "(Prev/OrdV) Nascondi Totali Ivati nella stampa"
        Me.bitNonVisTotIvatiInStampa.UseVisualStyleBackColor = True
        '
        'del_piePagina
        '
        Me.del_piePagina.AutoSize = True
        Me.del_piePagina.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.del_piePagina.Location = New System.Drawing.Point(293, 387)
        Me.del_piePagina.Name = "del_piePagina"
        Me.del_piePagina.Size = New System.Drawing.Size(50, 13)
        Me.del_piePagina.TabIndex = 752
        Me.del_piePagina.TabStop = True
        Me.del_piePagina.Text = "Cancella"
        '
        'bitVisIntestazioneAzienda
        '
        Me.bitVisIntestazioneAzienda.AutoSize = True
        Me.bitVisIntestazioneAzienda.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bitVisIntestazioneAzienda.Enabled = False
        Me.bitVisIntestazioneAzienda.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.bitVisIntestazioneAzienda.Location = New System.Drawing.Point(7, 118)
        Me.bitVisIntestazioneAzienda.Name = "bitVisIntestazioneAzienda"
        Me.bitVisIntestazioneAzienda.Size = New System.Drawing.Size(313, 17)
        Me.bitVisIntestazioneAzienda.TabIndex = 587
        Me.bitVisIntestazioneAzienda.Text = "(Prev/OrdV) Nascondi intestazione Azienda nella stampa"
        Me.bitVisIntestazioneAzienda.UseVisualStyleBackColor = True
        '
        'cmbListinoPredef
        '
        Me.cmbListinoPredef.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmbListinoPredef.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbListinoPredef.BackColor = System.Drawing.Color.Lavender
        Me.cmbListinoPredef.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbListinoPredef.DisplayMember = "Descrizione"
        Me.cmbListinoPredef.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbListinoPredef.Enabled = False
        Me.cmbListinoPredef.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmbListinoPredef.FormattingEnabled = True
        Me.cmbListinoPredef.Location = New System.Drawing.Point(285, 63)
        Me.cmbListinoPredef.Name = "cmbListinoPredef"
        Me.cmbListinoPredef.Size = New System.Drawing.Size(168, 21)
        Me.cmbListinoPredef.TabIndex = 626
        Me.cmbListinoPredef.Visible = False
        '
        'btnNotePièDiPagina
        '
        Me.btnNotePièDiPagina.BackColor = System.Drawing.Color.GhostWhite
        Me.btnNotePièDiPagina.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnNotePièDiPagina.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNotePièDiPagina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNotePièDiPagina.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnNotePièDiPagina.Image = Global.ObveVik.My.Resources.Resources.w10_search_25px
        Me.btnNotePièDiPagina.Location = New System.Drawing.Point(345, 425)
        Me.btnNotePièDiPagina.Name = "btnNotePièDiPagina"
        Me.btnNotePièDiPagina.Size = New System.Drawing.Size(30, 30)
        Me.btnNotePièDiPagina.TabIndex = 747
        Me.btnNotePièDiPagina.TabStop = False
        Me.btnNotePièDiPagina.UseVisualStyleBackColor = False
        '
        'opzAttivaListinoPredFatt
        '
        Me.opzAttivaListinoPredFatt.AutoSize = True
        Me.opzAttivaListinoPredFatt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzAttivaListinoPredFatt.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzAttivaListinoPredFatt.Location = New System.Drawing.Point(287, 46)
        Me.opzAttivaListinoPredFatt.Name = "opzAttivaListinoPredFatt"
        Me.opzAttivaListinoPredFatt.Size = New System.Drawing.Size(15, 14)
        Me.opzAttivaListinoPredFatt.TabIndex = 622
        Me.opzAttivaListinoPredFatt.UseVisualStyleBackColor = True
        Me.opzAttivaListinoPredFatt.Visible = False
        '
        'opzVisPrzIvati
        '
        Me.opzVisPrzIvati.AutoSize = True
        Me.opzVisPrzIvati.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzVisPrzIvati.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzVisPrzIvati.Location = New System.Drawing.Point(7, 96)
        Me.opzVisPrzIvati.Name = "opzVisPrzIvati"
        Me.opzVisPrzIvati.Size = New System.Drawing.Size(79, 17)
        Me.opzVisPrzIvati.TabIndex = 609
        Me.opzVisPrzIvati.Text = "Prezzi Ivati"
        Me.opzVisPrzIvati.UseVisualStyleBackColor = False
        '
        'txtNumFattPA
        '
        Me.txtNumFattPA.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtNumFattPA.Location = New System.Drawing.Point(138, 63)
        Me.txtNumFattPA.Name = "txtNumFattPA"
        Me.txtNumFattPA.ReadOnly = True
        Me.txtNumFattPA.Size = New System.Drawing.Size(86, 22)
        Me.txtNumFattPA.TabIndex = 619
        Me.txtNumFattPA.Visible = False
        '
        'btnNUmFattPA
        '
        Me.btnNUmFattPA.BackColor = System.Drawing.Color.GhostWhite
        Me.btnNUmFattPA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnNUmFattPA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNUmFattPA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNUmFattPA.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnNUmFattPA.Image = Global.ObveVik.My.Resources.Resources.w10_search_25px
        Me.btnNUmFattPA.Location = New System.Drawing.Point(228, 59)
        Me.btnNUmFattPA.Name = "btnNUmFattPA"
        Me.btnNUmFattPA.Size = New System.Drawing.Size(30, 30)
        Me.btnNUmFattPA.TabIndex = 618
        Me.btnNUmFattPA.TabStop = False
        Me.btnNUmFattPA.UseVisualStyleBackColor = False
        Me.btnNUmFattPA.Visible = False
        '
        'lnk_ImpPredefIntestazione
        '
        Me.lnk_ImpPredefIntestazione.AutoSize = True
        Me.lnk_ImpPredefIntestazione.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lnk_ImpPredefIntestazione.Location = New System.Drawing.Point(269, 6)
        Me.lnk_ImpPredefIntestazione.Name = "lnk_ImpPredefIntestazione"
        Me.lnk_ImpPredefIntestazione.Size = New System.Drawing.Size(112, 13)
        Me.lnk_ImpPredefIntestazione.TabIndex = 772
        Me.lnk_ImpPredefIntestazione.TabStop = True
        Me.lnk_ImpPredefIntestazione.Text = "Imposta Predefintito"
        '
        'lblNUmFattPA
        '
        Me.lblNUmFattPA.AutoSize = True
        Me.lblNUmFattPA.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblNUmFattPA.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblNUmFattPA.Location = New System.Drawing.Point(138, 47)
        Me.lblNUmFattPA.Name = "lblNUmFattPA"
        Me.lblNUmFattPA.Size = New System.Drawing.Size(89, 13)
        Me.lblNUmFattPA.TabIndex = 617
        Me.lblNUmFattPA.Text = "Num. Fatt. Elett."
        Me.lblNUmFattPA.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblNUmFattPA.Visible = False
        '
        'Label179
        '
        Me.Label179.AutoSize = True
        Me.Label179.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label179.Location = New System.Drawing.Point(5, 4)
        Me.Label179.Name = "Label179"
        Me.Label179.Size = New System.Drawing.Size(187, 13)
        Me.Label179.TabIndex = 771
        Me.Label179.Text = "Intestazione Documento di Stampa"
        Me.Label179.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btnNumerazDoc
        '
        Me.btnNumerazDoc.BackColor = System.Drawing.Color.GhostWhite
        Me.btnNumerazDoc.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnNumerazDoc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNumerazDoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNumerazDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnNumerazDoc.Image = Global.ObveVik.My.Resources.Resources.w10_search_25px
        Me.btnNumerazDoc.Location = New System.Drawing.Point(99, 58)
        Me.btnNumerazDoc.Name = "btnNumerazDoc"
        Me.btnNumerazDoc.Size = New System.Drawing.Size(30, 30)
        Me.btnNumerazDoc.TabIndex = 608
        Me.btnNumerazDoc.TabStop = False
        Me.btnNumerazDoc.UseVisualStyleBackColor = False
        '
        'cmbNr2
        '
        Me.cmbNr2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmbNr2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbNr2.DisplayMember = "IDNumSec"
        Me.cmbNr2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNr2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmbNr2.FormattingEnabled = True
        Me.cmbNr2.Location = New System.Drawing.Point(9, 63)
        Me.cmbNr2.Name = "cmbNr2"
        Me.cmbNr2.Size = New System.Drawing.Size(86, 21)
        Me.cmbNr2.TabIndex = 588
        Me.cmbNr2.ValueMember = "IDNumSec"
        '
        'lblNumPredef
        '
        Me.lblNumPredef.AutoSize = True
        Me.lblNumPredef.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblNumPredef.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblNumPredef.Location = New System.Drawing.Point(6, 47)
        Me.lblNumPredef.Name = "lblNumPredef"
        Me.lblNumPredef.Size = New System.Drawing.Size(94, 13)
        Me.lblNumPredef.TabIndex = 589
        Me.lblNumPredef.Text = "Numeraz. Predef."
        Me.lblNumPredef.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'TabParametriReport
        '
        Me.TabParametriReport.BackColor = System.Drawing.SystemColors.Control
        Me.TabParametriReport.Controls.Add(Me.btnDelLogoPiePagina)
        Me.TabParametriReport.Controls.Add(Me.lblInfoLogopiePagina)
        Me.TabParametriReport.Controls.Add(Me.Cmb_Esenz_art15)
        Me.TabParametriReport.Controls.Add(Me.txtPathLogoPiePagina)
        Me.TabParametriReport.Controls.Add(Me.btnLogoPiePagina)
        Me.TabParametriReport.Controls.Add(Me.chkEsenz_art15)
        Me.TabParametriReport.Controls.Add(Me.Label100)
        Me.TabParametriReport.Controls.Add(Me.chkStampaRicFiscaleSuFoglPrestamp)
        Me.TabParametriReport.Controls.Add(Me.imgLogoPieModRep4)
        Me.TabParametriReport.Controls.Add(Me.chkRicFiascaleDoppiaCopia)
        Me.TabParametriReport.Controls.Add(Me.lblAvvisoTipoReport)
        Me.TabParametriReport.Controls.Add(Me.opzReportPredef)
        Me.TabParametriReport.Controls.Add(Me.opzReportPredefColCategoria)
        Me.TabParametriReport.Controls.Add(Me.opzVistIntestAziendaInDoc)
        Me.TabParametriReport.Controls.Add(Me.frecciaMod1)
        Me.TabParametriReport.Controls.Add(Me.chkStampaDestinazione)
        Me.TabParametriReport.Controls.Add(Me.chkStampaTelFaxCliente)
        Me.TabParametriReport.Controls.Add(Me.opzStampaCodiceAgente)
        Me.TabParametriReport.Controls.Add(Me.opzVisPrezziInskinterventi)
        Me.TabParametriReport.Controls.Add(Me.frecciaMod2)
        Me.TabParametriReport.Controls.Add(Me.opzModReport4)
        Me.TabParametriReport.Controls.Add(Me.frecciaMod4)
        Me.TabParametriReport.Controls.Add(Me.opzPreventiviVenditaMod4)
        Me.TabParametriReport.Controls.Add(Me.txtRowsEnter)
        Me.TabParametriReport.Controls.Add(Me.opzStampaRatePagInFatt)
        Me.TabParametriReport.Controls.Add(Me.opzOrdiniVenditaMod4)
        Me.TabParametriReport.Controls.Add(Me.opzDDTMod4)
        Me.TabParametriReport.Location = New System.Drawing.Point(4, 22)
        Me.TabParametriReport.Name = "TabParametriReport"
        Me.TabParametriReport.Padding = New System.Windows.Forms.Padding(3)
        Me.TabParametriReport.Size = New System.Drawing.Size(961, 578)
        Me.TabParametriReport.TabIndex = 1
        Me.TabParametriReport.Text = "Parametri di stampa"
        '
        'btnDelLogoPiePagina
        '
        Me.btnDelLogoPiePagina.BackColor = System.Drawing.Color.Transparent
        Me.btnDelLogoPiePagina.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDelLogoPiePagina.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDelLogoPiePagina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelLogoPiePagina.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnDelLogoPiePagina.ForeColor = System.Drawing.Color.Black
        Me.btnDelLogoPiePagina.Image = Global.ObveVik.My.Resources.Resources.w10_del_logo_waste_16px
        Me.btnDelLogoPiePagina.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelLogoPiePagina.Location = New System.Drawing.Point(496, 413)
        Me.btnDelLogoPiePagina.Name = "btnDelLogoPiePagina"
        Me.btnDelLogoPiePagina.Size = New System.Drawing.Size(72, 26)
        Me.btnDelLogoPiePagina.TabIndex = 908
        Me.btnDelLogoPiePagina.TabStop = False
        Me.btnDelLogoPiePagina.Text = "Elimina"
        Me.btnDelLogoPiePagina.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnDelLogoPiePagina.UseVisualStyleBackColor = False
        Me.btnDelLogoPiePagina.Visible = False
        '
        'lblInfoLogopiePagina
        '
        Me.lblInfoLogopiePagina.AutoSize = True
        Me.lblInfoLogopiePagina.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblInfoLogopiePagina.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblInfoLogopiePagina.Location = New System.Drawing.Point(578, 353)
        Me.lblInfoLogopiePagina.Name = "lblInfoLogopiePagina"
        Me.lblInfoLogopiePagina.Size = New System.Drawing.Size(163, 13)
        Me.lblInfoLogopiePagina.TabIndex = 739
        Me.lblInfoLogopiePagina.Text = "Percorso logo Piè di pagina ->"
        Me.lblInfoLogopiePagina.Visible = False
        '
        'Cmb_Esenz_art15
        '
        Me.Cmb_Esenz_art15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Esenz_art15.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_Esenz_art15.FormattingEnabled = True
        Me.Cmb_Esenz_art15.Location = New System.Drawing.Point(17, 474)
        Me.Cmb_Esenz_art15.Name = "Cmb_Esenz_art15"
        Me.Cmb_Esenz_art15.Size = New System.Drawing.Size(300, 21)
        Me.Cmb_Esenz_art15.TabIndex = 906
        '
        'txtPathLogoPiePagina
        '
        Me.txtPathLogoPiePagina.AcceptsReturn = True
        Me.txtPathLogoPiePagina.AcceptsTab = True
        Me.txtPathLogoPiePagina.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.txtPathLogoPiePagina.Location = New System.Drawing.Point(581, 369)
        Me.txtPathLogoPiePagina.Multiline = True
        Me.txtPathLogoPiePagina.Name = "txtPathLogoPiePagina"
        Me.txtPathLogoPiePagina.ReadOnly = True
        Me.txtPathLogoPiePagina.Size = New System.Drawing.Size(358, 38)
        Me.txtPathLogoPiePagina.TabIndex = 738
        Me.txtPathLogoPiePagina.Visible = False
        '
        'btnLogoPiePagina
        '
        Me.btnLogoPiePagina.BackColor = System.Drawing.Color.Transparent
        Me.btnLogoPiePagina.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnLogoPiePagina.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLogoPiePagina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLogoPiePagina.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnLogoPiePagina.ForeColor = System.Drawing.Color.Black
        Me.btnLogoPiePagina.Image = Global.ObveVik.My.Resources.Resources.w10_logo_add_16px
        Me.btnLogoPiePagina.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLogoPiePagina.Location = New System.Drawing.Point(387, 413)
        Me.btnLogoPiePagina.Name = "btnLogoPiePagina"
        Me.btnLogoPiePagina.Size = New System.Drawing.Size(103, 26)
        Me.btnLogoPiePagina.TabIndex = 736
        Me.btnLogoPiePagina.TabStop = False
        Me.btnLogoPiePagina.Text = "Carica Logo"
        Me.btnLogoPiePagina.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnLogoPiePagina.UseVisualStyleBackColor = False
        Me.btnLogoPiePagina.Visible = False
        '
        'chkEsenz_art15
        '
        Me.chkEsenz_art15.AutoSize = True
        Me.chkEsenz_art15.BackColor = System.Drawing.Color.Transparent
        Me.chkEsenz_art15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkEsenz_art15.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.chkEsenz_art15.Location = New System.Drawing.Point(9, 450)
        Me.chkEsenz_art15.Name = "chkEsenz_art15"
        Me.chkEsenz_art15.Size = New System.Drawing.Size(255, 17)
        Me.chkEsenz_art15.TabIndex = 905
        Me.chkEsenz_art15.Text = "Stampa somma Esenzione articolo nelle note"
        Me.chkEsenz_art15.UseVisualStyleBackColor = False
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label100.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label100.Location = New System.Drawing.Point(6, 15)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(203, 13)
        Me.Label100.TabIndex = 726
        Me.Label100.Text = "Impostazione Modello Stampa Fatture"
        '
        'chkStampaRicFiscaleSuFoglPrestamp
        '
        Me.chkStampaRicFiscaleSuFoglPrestamp.AutoSize = True
        Me.chkStampaRicFiscaleSuFoglPrestamp.BackColor = System.Drawing.Color.Transparent
        Me.chkStampaRicFiscaleSuFoglPrestamp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkStampaRicFiscaleSuFoglPrestamp.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.chkStampaRicFiscaleSuFoglPrestamp.Location = New System.Drawing.Point(9, 412)
        Me.chkStampaRicFiscaleSuFoglPrestamp.Name = "chkStampaRicFiscaleSuFoglPrestamp"
        Me.chkStampaRicFiscaleSuFoglPrestamp.Size = New System.Drawing.Size(293, 17)
        Me.chkStampaRicFiscaleSuFoglPrestamp.TabIndex = 907
        Me.chkStampaRicFiscaleSuFoglPrestamp.Text = "Stampa Ric. Fiscale/Fatt. imm. su foglio prestampato"
        Me.chkStampaRicFiscaleSuFoglPrestamp.UseVisualStyleBackColor = False
        '
        'imgLogoPieModRep4
        '
        Me.imgLogoPieModRep4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgLogoPieModRep4.ImageLocation = ""
        Me.imgLogoPieModRep4.Location = New System.Drawing.Point(387, 257)
        Me.imgLogoPieModRep4.Name = "imgLogoPieModRep4"
        Me.imgLogoPieModRep4.Size = New System.Drawing.Size(181, 150)
        Me.imgLogoPieModRep4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.imgLogoPieModRep4.TabIndex = 735
        Me.imgLogoPieModRep4.TabStop = False
        Me.imgLogoPieModRep4.Visible = False
        '
        'chkRicFiascaleDoppiaCopia
        '
        Me.chkRicFiascaleDoppiaCopia.AutoSize = True
        Me.chkRicFiascaleDoppiaCopia.BackColor = System.Drawing.Color.Transparent
        Me.chkRicFiascaleDoppiaCopia.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkRicFiascaleDoppiaCopia.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.chkRicFiascaleDoppiaCopia.Location = New System.Drawing.Point(9, 374)
        Me.chkRicFiascaleDoppiaCopia.Name = "chkRicFiascaleDoppiaCopia"
        Me.chkRicFiascaleDoppiaCopia.Size = New System.Drawing.Size(165, 17)
        Me.chkRicFiascaleDoppiaCopia.TabIndex = 904
        Me.chkRicFiascaleDoppiaCopia.Text = "Ric. Fiscale in doppia copia"
        Me.chkRicFiascaleDoppiaCopia.UseVisualStyleBackColor = False
        '
        'lblAvvisoTipoReport
        '
        Me.lblAvvisoTipoReport.BackColor = System.Drawing.SystemColors.Info
        Me.lblAvvisoTipoReport.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAvvisoTipoReport.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblAvvisoTipoReport.ForeColor = System.Drawing.Color.Maroon
        Me.lblAvvisoTipoReport.Location = New System.Drawing.Point(107, 49)
        Me.lblAvvisoTipoReport.Name = "lblAvvisoTipoReport"
        Me.lblAvvisoTipoReport.Size = New System.Drawing.Size(620, 56)
        Me.lblAvvisoTipoReport.TabIndex = 729
        Me.lblAvvisoTipoReport.Text = "Info Report di Stampa"
        '
        'opzReportPredef
        '
        Me.opzReportPredef.AutoSize = True
        Me.opzReportPredef.Checked = True
        Me.opzReportPredef.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzReportPredef.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzReportPredef.ForeColor = System.Drawing.Color.DarkBlue
        Me.opzReportPredef.Location = New System.Drawing.Point(9, 46)
        Me.opzReportPredef.Name = "opzReportPredef"
        Me.opzReportPredef.Size = New System.Drawing.Size(74, 17)
        Me.opzReportPredef.TabIndex = 727
        Me.opzReportPredef.TabStop = True
        Me.opzReportPredef.Text = "Modello1"
        Me.opzReportPredef.UseVisualStyleBackColor = True
        '
        'opzReportPredefColCategoria
        '
        Me.opzReportPredefColCategoria.AutoSize = True
        Me.opzReportPredefColCategoria.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzReportPredefColCategoria.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzReportPredefColCategoria.ForeColor = System.Drawing.Color.DarkBlue
        Me.opzReportPredefColCategoria.Location = New System.Drawing.Point(9, 67)
        Me.opzReportPredefColCategoria.Name = "opzReportPredefColCategoria"
        Me.opzReportPredefColCategoria.Size = New System.Drawing.Size(74, 17)
        Me.opzReportPredefColCategoria.TabIndex = 728
        Me.opzReportPredefColCategoria.Text = "Modello2"
        Me.opzReportPredefColCategoria.UseVisualStyleBackColor = True
        '
        'opzVistIntestAziendaInDoc
        '
        Me.opzVistIntestAziendaInDoc.AutoSize = True
        Me.opzVistIntestAziendaInDoc.BackColor = System.Drawing.Color.Transparent
        Me.opzVistIntestAziendaInDoc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzVistIntestAziendaInDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzVistIntestAziendaInDoc.Location = New System.Drawing.Point(9, 336)
        Me.opzVistIntestAziendaInDoc.Name = "opzVistIntestAziendaInDoc"
        Me.opzVistIntestAziendaInDoc.Size = New System.Drawing.Size(184, 17)
        Me.opzVistIntestAziendaInDoc.TabIndex = 902
        Me.opzVistIntestAziendaInDoc.Text = "Nascondi Intestazione Azienda"
        Me.opzVistIntestAziendaInDoc.UseVisualStyleBackColor = False
        '
        'frecciaMod1
        '
        Me.frecciaMod1.AutoSize = True
        Me.frecciaMod1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.frecciaMod1.Location = New System.Drawing.Point(83, 49)
        Me.frecciaMod1.Name = "frecciaMod1"
        Me.frecciaMod1.Size = New System.Drawing.Size(19, 13)
        Me.frecciaMod1.TabIndex = 730
        Me.frecciaMod1.Text = "->"
        '
        'chkStampaDestinazione
        '
        Me.chkStampaDestinazione.AutoSize = True
        Me.chkStampaDestinazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkStampaDestinazione.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.chkStampaDestinazione.Location = New System.Drawing.Point(9, 298)
        Me.chkStampaDestinazione.Name = "chkStampaDestinazione"
        Me.chkStampaDestinazione.Size = New System.Drawing.Size(134, 17)
        Me.chkStampaDestinazione.TabIndex = 899
        Me.chkStampaDestinazione.Text = "Stampa Destinazione"
        Me.chkStampaDestinazione.UseVisualStyleBackColor = False
        '
        'chkStampaTelFaxCliente
        '
        Me.chkStampaTelFaxCliente.AutoSize = True
        Me.chkStampaTelFaxCliente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkStampaTelFaxCliente.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.chkStampaTelFaxCliente.Location = New System.Drawing.Point(9, 184)
        Me.chkStampaTelFaxCliente.Name = "chkStampaTelFaxCliente"
        Me.chkStampaTelFaxCliente.Size = New System.Drawing.Size(142, 17)
        Me.chkStampaTelFaxCliente.TabIndex = 900
        Me.chkStampaTelFaxCliente.Text = "Stampa Tel/Fax CLiente"
        Me.chkStampaTelFaxCliente.UseVisualStyleBackColor = False
        '
        'opzStampaCodiceAgente
        '
        Me.opzStampaCodiceAgente.AutoSize = True
        Me.opzStampaCodiceAgente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzStampaCodiceAgente.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzStampaCodiceAgente.Location = New System.Drawing.Point(9, 260)
        Me.opzStampaCodiceAgente.Name = "opzStampaCodiceAgente"
        Me.opzStampaCodiceAgente.Size = New System.Drawing.Size(142, 17)
        Me.opzStampaCodiceAgente.TabIndex = 741
        Me.opzStampaCodiceAgente.Text = "Stampa Codice Agente"
        Me.opzStampaCodiceAgente.UseVisualStyleBackColor = False
        '
        'opzVisPrezziInskinterventi
        '
        Me.opzVisPrezziInskinterventi.AutoSize = True
        Me.opzVisPrezziInskinterventi.BackColor = System.Drawing.Color.Transparent
        Me.opzVisPrezziInskinterventi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.opzVisPrezziInskinterventi.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.opzVisPrezziInskinterventi.Location = New System.Drawing.Point(9, 146)
        Me.opzVisPrezziInskinterventi.Name = "opzVisPrezziInskinterventi"
        Me.opzVisPrezziInskinterventi.Size = New System.Drawing.Size(213, 17)
    End Sub

End Class
