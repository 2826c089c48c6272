<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBackupERipristino
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpBackup = New System.Windows.Forms.GroupBox()
        Me.dgAziende = New System.Windows.Forms.DataGridView()
        Me.seleziona = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.NomeArchivio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PathDB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Denominazione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCartellaBackup = New System.Windows.Forms.TextBox()
        Me.btnSfoglia = New System.Windows.Forms.Button()
        Me.chkBackupAvvio = New System.Windows.Forms.CheckBox()
        Me.btnEseguiBackup = New System.Windows.Forms.Button()
        Me.grpRipristino = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbdatabase = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtFileRipristino = New System.Windows.Forms.TextBox()
        Me.btnSfogliaFile = New System.Windows.Forms.Button()
        Me.btnRipristina = New System.Windows.Forms.Button()
        Me.lblStato = New System.Windows.Forms.Label()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.dgAziende, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBackup.SuspendLayout()
        Me.grpRipristino.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpBackup
        '
        Me.grpBackup.Controls.Add(Me.dgAziende)
        Me.grpBackup.Controls.Add(Me.Label1)
        Me.grpBackup.Controls.Add(Me.txtCartellaBackup)
        Me.grpBackup.Controls.Add(Me.btnSfoglia)
        Me.grpBackup.Controls.Add(Me.chkBackupAvvio)
        Me.grpBackup.Controls.Add(Me.btnEseguiBackup)
        Me.grpBackup.Location = New System.Drawing.Point(12, 12)
        Me.grpBackup.Name = "grpBackup"
        Me.grpBackup.Size = New System.Drawing.Size(560, 290)
        Me.grpBackup.TabIndex = 15
        Me.grpBackup.Text = "Backup"
        '
        'dgAziende
        '
        Me.dgAziende.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.seleziona, Me.NomeArchivio, Me.PathDB, Me.Denominazione})
        Me.dgAziende.AllowUserToAddRows = False
        Me.dgAziende.AllowUserToDeleteRows = False
        Me.dgAziende.RowHeadersVisible = False
        Me.dgAziende.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgAziende.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgAziende.Location = New System.Drawing.Point(10, 20)
        Me.dgAziende.Name = "dgAziende"
        Me.dgAziende.Size = New System.Drawing.Size(540, 160)
        Me.dgAziende.TabIndex = 16
        '
        'seleziona
        '
        Me.seleziona.HeaderText = "Backup"
        Me.seleziona.Name = "seleziona"
        Me.seleziona.Width = 60
        '
        'NomeArchivio
        '
        Me.NomeArchivio.HeaderText = "Archivio"
        Me.NomeArchivio.Name = "NomeArchivio"
        Me.NomeArchivio.ReadOnly = True
        Me.NomeArchivio.Width = 150
        '
        'PathDB
        '
        Me.PathDB.HeaderText = "PathDB"
        Me.PathDB.Name = "PathDB"
        Me.PathDB.ReadOnly = True
        Me.PathDB.Visible = False
        '
        'Denominazione
        '
        Me.Denominazione.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Denominazione.HeaderText = "Azienda"
        Me.Denominazione.Name = "Denominazione"
        Me.Denominazione.ReadOnly = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 190)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(200, 13)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Cartella di backup (sul server)"
        '
        'txtCartellaBackup
        '
        Me.txtCartellaBackup.Location = New System.Drawing.Point(10, 206)
        Me.txtCartellaBackup.Name = "txtCartellaBackup"
        Me.txtCartellaBackup.Size = New System.Drawing.Size(450, 20)
        Me.txtCartellaBackup.TabIndex = 18
        '
        'btnSfoglia
        '
        Me.btnSfoglia.Location = New System.Drawing.Point(466, 204)
        Me.btnSfoglia.Name = "btnSfoglia"
        Me.btnSfoglia.Size = New System.Drawing.Size(84, 24)
        Me.btnSfoglia.TabIndex = 19
        Me.btnSfoglia.Text = "Sfoglia..."
        Me.btnSfoglia.UseVisualStyleBackColor = True
        '
        'chkBackupAvvio
        '
        Me.chkBackupAvvio.Location = New System.Drawing.Point(13, 234)
        Me.chkBackupAvvio.Name = "chkBackupAvvio"
        Me.chkBackupAvvio.Size = New System.Drawing.Size(440, 17)
        Me.chkBackupAvvio.TabIndex = 20
        Me.chkBackupAvvio.Text = "Proponi il backup all'avvio (sincronizzazione tra sedi)"
        '
        'btnEseguiBackup
        '
        Me.btnEseguiBackup.Location = New System.Drawing.Point(410, 254)
        Me.btnEseguiBackup.Name = "btnEseguiBackup"
        Me.btnEseguiBackup.Size = New System.Drawing.Size(140, 30)
        Me.btnEseguiBackup.TabIndex = 21
        Me.btnEseguiBackup.Text = "Esegui backup"
        Me.btnEseguiBackup.UseVisualStyleBackColor = True
        '
        'grpRipristino
        '
        Me.grpRipristino.Controls.Add(Me.Label2)
        Me.grpRipristino.Controls.Add(Me.cmbdatabase)
        Me.grpRipristino.Controls.Add(Me.Label3)
        Me.grpRipristino.Controls.Add(Me.txtFileRipristino)
        Me.grpRipristino.Controls.Add(Me.btnSfogliaFile)
        Me.grpRipristino.Controls.Add(Me.btnRipristina)
        Me.grpRipristino.Location = New System.Drawing.Point(12, 308)
        Me.grpRipristino.Name = "grpRipristino"
        Me.grpRipristino.Size = New System.Drawing.Size(560, 110)
        Me.grpRipristino.TabIndex = 22
        Me.grpRipristino.Text = "Ripristino"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(130, 13)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Archivio da ripristinare"
        '
        'cmbdatabase
        '
        Me.cmbdatabase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbdatabase.Location = New System.Drawing.Point(146, 20)
        Me.cmbdatabase.Name = "cmbdatabase"
        Me.cmbdatabase.Size = New System.Drawing.Size(200, 21)
        Me.cmbdatabase.TabIndex = 24
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(10, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(130, 13)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "File di backup"
        '
        'txtFileRipristino
        '
        Me.txtFileRipristino.Location = New System.Drawing.Point(146, 48)
        Me.txtFileRipristino.Name = "txtFileRipristino"
        Me.txtFileRipristino.Size = New System.Drawing.Size(314, 20)
        Me.txtFileRipristino.TabIndex = 26
        '
        'btnSfogliaFile
        '
        Me.btnSfogliaFile.Location = New System.Drawing.Point(466, 46)
        Me.btnSfogliaFile.Name = "btnSfogliaFile"
        Me.btnSfogliaFile.Size = New System.Drawing.Size(84, 24)
        Me.btnSfogliaFile.TabIndex = 27
        Me.btnSfogliaFile.Text = "Sfoglia..."
        Me.btnSfogliaFile.UseVisualStyleBackColor = True
        '
        'btnRipristina
        '
        Me.btnRipristina.Location = New System.Drawing.Point(410, 74)
        Me.btnRipristina.Name = "btnRipristina"
        Me.btnRipristina.Size = New System.Drawing.Size(140, 30)
        Me.btnRipristina.TabIndex = 28
        Me.btnRipristina.Text = "Ripristina"
        Me.btnRipristina.UseVisualStyleBackColor = True
        '
        'lblStato
        '
        Me.lblStato.Location = New System.Drawing.Point(12, 426)
        Me.lblStato.Name = "lblStato"
        Me.lblStato.Size = New System.Drawing.Size(450, 30)
        Me.lblStato.TabIndex = 29
        Me.lblStato.Text = ""
        '
        'btnChiudi
        '
        Me.btnChiudi.Location = New System.Drawing.Point(472, 426)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(100, 30)
        Me.btnChiudi.TabIndex = 30
        Me.btnChiudi.Text = "Chiudi"
        Me.btnChiudi.UseVisualStyleBackColor = True
        '
        'frmBackupERipristino
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(584, 468)
        Me.Controls.Add(Me.btnChiudi)
        Me.Controls.Add(Me.lblStato)
        Me.Controls.Add(Me.grpRipristino)
        Me.Controls.Add(Me.grpBackup)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.CancelButton = Me.btnChiudi
        Me.Name = "frmBackupERipristino"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Backup e ripristino database"
        CType(Me.dgAziende, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBackup.ResumeLayout(False)
        Me.grpBackup.PerformLayout()
        Me.grpRipristino.ResumeLayout(False)
        Me.grpRipristino.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents grpBackup As System.Windows.Forms.GroupBox
    Friend WithEvents dgAziende As System.Windows.Forms.DataGridView
    Friend WithEvents seleziona As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents NomeArchivio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PathDB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Denominazione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCartellaBackup As System.Windows.Forms.TextBox
    Friend WithEvents btnSfoglia As System.Windows.Forms.Button
    Friend WithEvents chkBackupAvvio As System.Windows.Forms.CheckBox
    Friend WithEvents btnEseguiBackup As System.Windows.Forms.Button
    Friend WithEvents grpRipristino As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbdatabase As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtFileRipristino As System.Windows.Forms.TextBox
    Friend WithEvents btnSfogliaFile As System.Windows.Forms.Button
    Friend WithEvents btnRipristina As System.Windows.Forms.Button
    Friend WithEvents lblStato As System.Windows.Forms.Label
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
