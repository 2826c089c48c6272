<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Utenti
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
        Me.dgUtenti = New System.Windows.Forms.DataGridView()
        Me.IDUtente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nominativo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NomeUtente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtNominativo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNomeUtente = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.chkAdministrator = New System.Windows.Forms.CheckBox()
        Me.chkSospendiAccount = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.clbPrivilegi = New System.Windows.Forms.CheckedListBox()
        Me.btnTutti = New System.Windows.Forms.Button()
        Me.btnNessuno = New System.Windows.Forms.Button()
        Me.btnNuovo = New System.Windows.Forms.Button()
        Me.btnSalva = New System.Windows.Forms.Button()
        Me.btnElimina = New System.Windows.Forms.Button()
        Me.btnEsci = New System.Windows.Forms.Button()
        CType(Me.dgUtenti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgUtenti
        '
        Me.dgUtenti.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDUtente, Me.Nominativo, Me.NomeUtente})
        Me.dgUtenti.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dgUtenti.AllowUserToAddRows = False
        Me.dgUtenti.AllowUserToDeleteRows = False
        Me.dgUtenti.ReadOnly = True
        Me.dgUtenti.MultiSelect = False
        Me.dgUtenti.RowHeadersVisible = False
        Me.dgUtenti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgUtenti.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgUtenti.AutoGenerateColumns = False
        Me.dgUtenti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgUtenti.Location = New System.Drawing.Point(12, 12)
        Me.dgUtenti.Name = "dgUtenti"
        Me.dgUtenti.Size = New System.Drawing.Size(260, 420)
        Me.dgUtenti.TabIndex = 1
        '
        'IDUtente
        '
        Me.IDUtente.DataPropertyName = "IDUtente"
        Me.IDUtente.HeaderText = "ID"
        Me.IDUtente.Name = "IDUtente"
        Me.IDUtente.ReadOnly = True
        Me.IDUtente.Visible = False
        '
        'Nominativo
        '
        Me.Nominativo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Nominativo.DataPropertyName = "Nominativo"
        Me.Nominativo.HeaderText = "Nominativo"
        Me.Nominativo.Name = "Nominativo"
        Me.Nominativo.ReadOnly = True
        '
        'NomeUtente
        '
        Me.NomeUtente.DataPropertyName = "NomeUtente"
        Me.NomeUtente.HeaderText = "Nome utente"
        Me.NomeUtente.Name = "NomeUtente"
        Me.NomeUtente.ReadOnly = True
        Me.NomeUtente.Width = 100
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(285, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Nominativo"
        '
        'txtNominativo
        '
        Me.txtNominativo.Location = New System.Drawing.Point(390, 12)
        Me.txtNominativo.Name = "txtNominativo"
        Me.txtNominativo.Size = New System.Drawing.Size(300, 20)
        Me.txtNominativo.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(285, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Nome utente"
        '
        'txtNomeUtente
        '
        Me.txtNomeUtente.Location = New System.Drawing.Point(390, 38)
        Me.txtNomeUtente.Name = "txtNomeUtente"
        Me.txtNomeUtente.Size = New System.Drawing.Size(180, 20)
        Me.txtNomeUtente.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(285, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Password"
        '
        'txtPassword
        '
        Me.txtPassword.UseSystemPasswordChar = True
        Me.txtPassword.Location = New System.Drawing.Point(390, 64)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(180, 20)
        Me.txtPassword.TabIndex = 7
        '
        'chkAdministrator
        '
        Me.chkAdministrator.Location = New System.Drawing.Point(390, 92)
        Me.chkAdministrator.Name = "chkAdministrator"
        Me.chkAdministrator.Size = New System.Drawing.Size(150, 17)
        Me.chkAdministrator.TabIndex = 8
        Me.chkAdministrator.Text = "Amministratore"
        '
        'chkSospendiAccount
        '
        Me.chkSospendiAccount.Location = New System.Drawing.Point(550, 92)
        Me.chkSospendiAccount.Name = "chkSospendiAccount"
        Me.chkSospendiAccount.Size = New System.Drawing.Size(140, 17)
        Me.chkSospendiAccount.TabIndex = 9
        Me.chkSospendiAccount.Text = "Account sospeso"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(285, 118)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Privilegi"
        '
        'clbPrivilegi
        '
        Me.clbPrivilegi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.clbPrivilegi.CheckOnClick = True
        Me.clbPrivilegi.IntegralHeight = False
        Me.clbPrivilegi.Location = New System.Drawing.Point(288, 136)
        Me.clbPrivilegi.Name = "clbPrivilegi"
        Me.clbPrivilegi.Size = New System.Drawing.Size(402, 259)
        Me.clbPrivilegi.TabIndex = 11
        '
        'btnTutti
        '
        Me.btnTutti.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnTutti.Location = New System.Drawing.Point(288, 402)
        Me.btnTutti.Name = "btnTutti"
        Me.btnTutti.Size = New System.Drawing.Size(110, 26)
        Me.btnTutti.TabIndex = 12
        Me.btnTutti.Text = "Seleziona tutti"
        Me.btnTutti.UseVisualStyleBackColor = True
        '
        'btnNessuno
        '
        Me.btnNessuno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNessuno.Location = New System.Drawing.Point(404, 402)
        Me.btnNessuno.Name = "btnNessuno"
        Me.btnNessuno.Size = New System.Drawing.Size(110, 26)
        Me.btnNessuno.TabIndex = 13
        Me.btnNessuno.Text = "Deseleziona tutti"
        Me.btnNessuno.UseVisualStyleBackColor = True
        '
        'btnNuovo
        '
        Me.btnNuovo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNuovo.Location = New System.Drawing.Point(12, 442)
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.Size = New System.Drawing.Size(90, 30)
        Me.btnNuovo.TabIndex = 14
        Me.btnNuovo.Text = "Nuovo"
        Me.btnNuovo.UseVisualStyleBackColor = True
        '
        'btnSalva
        '
        Me.btnSalva.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSalva.Location = New System.Drawing.Point(108, 442)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.Size = New System.Drawing.Size(90, 30)
        Me.btnSalva.TabIndex = 15
        Me.btnSalva.Text = "Salva"
        Me.btnSalva.UseVisualStyleBackColor = True
        '
        'btnElimina
        '
        Me.btnElimina.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnElimina.Location = New System.Drawing.Point(204, 442)
        Me.btnElimina.Name = "btnElimina"
        Me.btnElimina.Size = New System.Drawing.Size(90, 30)
        Me.btnElimina.TabIndex = 16
        Me.btnElimina.Text = "Elimina"
        Me.btnElimina.UseVisualStyleBackColor = True
        '
        'btnEsci
        '
        Me.btnEsci.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEsci.Location = New System.Drawing.Point(600, 442)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(90, 30)
        Me.btnEsci.TabIndex = 17
        Me.btnEsci.Text = "Esci"
        Me.btnEsci.UseVisualStyleBackColor = True
        '
        'Form_Utenti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(702, 484)
        Me.Controls.Add(Me.btnEsci)
        Me.Controls.Add(Me.btnElimina)
        Me.Controls.Add(Me.btnSalva)
        Me.Controls.Add(Me.btnNuovo)
        Me.Controls.Add(Me.btnNessuno)
        Me.Controls.Add(Me.btnTutti)
        Me.Controls.Add(Me.clbPrivilegi)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.chkSospendiAccount)
        Me.Controls.Add(Me.chkAdministrator)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtNomeUtente)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtNominativo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dgUtenti)
        Me.MinimizeBox = False
        Me.Name = "Form_Utenti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Anagrafica Utenti"
        CType(Me.dgUtenti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents dgUtenti As System.Windows.Forms.DataGridView
    Friend WithEvents IDUtente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nominativo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NomeUtente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNominativo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNomeUtente As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents chkAdministrator As System.Windows.Forms.CheckBox
    Friend WithEvents chkSospendiAccount As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents clbPrivilegi As System.Windows.Forms.CheckedListBox
    Friend WithEvents btnTutti As System.Windows.Forms.Button
    Friend WithEvents btnNessuno As System.Windows.Forms.Button
    Friend WithEvents btnNuovo As System.Windows.Forms.Button
    Friend WithEvents btnSalva As System.Windows.Forms.Button
    Friend WithEvents btnElimina As System.Windows.Forms.Button
    Friend WithEvents btnEsci As System.Windows.Forms.Button
End Class
