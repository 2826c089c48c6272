<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InfoFornitore
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim IDFornitoreLabel As System.Windows.Forms.Label
        Dim SocietàFLabel As System.Windows.Forms.Label
        Dim PivaFLabel As System.Windows.Forms.Label
        Dim IndirizzoFLabel As System.Windows.Forms.Label
        Dim CapFLabel As System.Windows.Forms.Label
        Dim CittàFLabel As System.Windows.Forms.Label
        Dim ProvinciaFLabel As System.Windows.Forms.Label
        Dim TelefonoFLabel As System.Windows.Forms.Label
        Dim CellulareFLabel As System.Windows.Forms.Label
        Dim FaxFLabel As System.Windows.Forms.Label
        Dim EmailFLabel As System.Windows.Forms.Label
        Dim SitoWebFLabel As System.Windows.Forms.Label
        Dim BancaLabel As System.Windows.Forms.Label
        Dim CodiceFornitoreLabel As System.Windows.Forms.Label
        Dim CodIBANLabel As System.Windows.Forms.Label
        Dim RiferimentoPersonaLabel As System.Windows.Forms.Label
        Dim NoteFLabel As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InfoFornitore))
        Me.IDFornitoreTextBox = New System.Windows.Forms.TextBox()
        Me.SocietàFTextBox = New System.Windows.Forms.TextBox()
        Me.PivaFTextBox = New System.Windows.Forms.TextBox()
        Me.IndirizzoFTextBox = New System.Windows.Forms.TextBox()
        Me.CapFTextBox = New System.Windows.Forms.TextBox()
        Me.CittàFTextBox = New System.Windows.Forms.TextBox()
        Me.ProvinciaFTextBox = New System.Windows.Forms.TextBox()
        Me.TelefonoFTextBox = New System.Windows.Forms.TextBox()
        Me.CellulareFTextBox = New System.Windows.Forms.TextBox()
        Me.FaxFTextBox = New System.Windows.Forms.TextBox()
        Me.EmailFTextBox = New System.Windows.Forms.TextBox()
        Me.SitoWebFTextBox = New System.Windows.Forms.TextBox()
        Me.BancaTextBox = New System.Windows.Forms.TextBox()
        Me.CodiceFornitoreTextBox = New System.Windows.Forms.TextBox()
        Me.CodIBANTextBox = New System.Windows.Forms.TextBox()
        Me.RiferimentoPersonaTextBox = New System.Windows.Forms.TextBox()
        Me.NoteFTextBox = New System.Windows.Forms.TextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.btnClose = New System.Windows.Forms.Button()
        IDFornitoreLabel = New System.Windows.Forms.Label()
        SocietàFLabel = New System.Windows.Forms.Label()
        PivaFLabel = New System.Windows.Forms.Label()
        IndirizzoFLabel = New System.Windows.Forms.Label()
        CapFLabel = New System.Windows.Forms.Label()
        CittàFLabel = New System.Windows.Forms.Label()
        ProvinciaFLabel = New System.Windows.Forms.Label()
        TelefonoFLabel = New System.Windows.Forms.Label()
        CellulareFLabel = New System.Windows.Forms.Label()
        FaxFLabel = New System.Windows.Forms.Label()
        EmailFLabel = New System.Windows.Forms.Label()
        SitoWebFLabel = New System.Windows.Forms.Label()
        BancaLabel = New System.Windows.Forms.Label()
        CodiceFornitoreLabel = New System.Windows.Forms.Label()
        CodIBANLabel = New System.Windows.Forms.Label()
        RiferimentoPersonaLabel = New System.Windows.Forms.Label()
        NoteFLabel = New System.Windows.Forms.Label()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'IDFornitoreLabel
        '
        IDFornitoreLabel.AutoSize = True
        IDFornitoreLabel.Location = New System.Drawing.Point(240, 15)
        IDFornitoreLabel.Name = "IDFornitoreLabel"
        IDFornitoreLabel.Size = New System.Drawing.Size(69, 13)
        IDFornitoreLabel.TabIndex = 2
        IDFornitoreLabel.Text = "IDFornitore:"
        IDFornitoreLabel.Visible = False
        '
        'SocietàFLabel
        '
        SocietàFLabel.AutoSize = True
        SocietàFLabel.Location = New System.Drawing.Point(32, 41)
        SocietàFLabel.Name = "SocietàFLabel"
        SocietàFLabel.Size = New System.Drawing.Size(56, 13)
        SocietàFLabel.TabIndex = 4
        SocietàFLabel.Text = "Società F:"
        '
        'PivaFLabel
        '
        PivaFLabel.AutoSize = True
        PivaFLabel.Location = New System.Drawing.Point(49, 92)
        PivaFLabel.Name = "PivaFLabel"
        PivaFLabel.Size = New System.Drawing.Size(39, 13)
        PivaFLabel.TabIndex = 6
        PivaFLabel.Text = "Piva F:"
        '
        'IndirizzoFLabel
        '
        IndirizzoFLabel.AutoSize = True
        IndirizzoFLabel.Location = New System.Drawing.Point(25, 118)
        IndirizzoFLabel.Name = "IndirizzoFLabel"
        IndirizzoFLabel.Size = New System.Drawing.Size(63, 13)
        IndirizzoFLabel.TabIndex = 8
        IndirizzoFLabel.Text = "Indirizzo F:"
        '
        'CapFLabel
        '
        CapFLabel.AutoSize = True
        CapFLabel.Location = New System.Drawing.Point(49, 144)
        CapFLabel.Name = "CapFLabel"
        CapFLabel.Size = New System.Drawing.Size(39, 13)
        CapFLabel.TabIndex = 10
        CapFLabel.Text = "Cap F:"
        '
        'CittàFLabel
        '
        CittàFLabel.AutoSize = True
        CittàFLabel.Location = New System.Drawing.Point(45, 170)
        CittàFLabel.Name = "CittàFLabel"
        CittàFLabel.Size = New System.Drawing.Size(43, 13)
        CittàFLabel.TabIndex = 12
        CittàFLabel.Text = "Città F:"
        '
        'ProvinciaFLabel
        '
        ProvinciaFLabel.AutoSize = True
        ProvinciaFLabel.Location = New System.Drawing.Point(229, 144)
        ProvinciaFLabel.Name = "ProvinciaFLabel"
        ProvinciaFLabel.Size = New System.Drawing.Size(65, 13)
        ProvinciaFLabel.TabIndex = 14
        ProvinciaFLabel.Text = "Provincia F:"
        '
        'TelefonoFLabel
        '
        TelefonoFLabel.AutoSize = True
        TelefonoFLabel.Location = New System.Drawing.Point(24, 196)
        TelefonoFLabel.Name = "TelefonoFLabel"
        TelefonoFLabel.Size = New System.Drawing.Size(64, 13)
        TelefonoFLabel.TabIndex = 16
        TelefonoFLabel.Text = "Telefono F:"
        '
        'CellulareFLabel
        '
        CellulareFLabel.AutoSize = True
        CellulareFLabel.Location = New System.Drawing.Point(24, 223)
        CellulareFLabel.Name = "CellulareFLabel"
        CellulareFLabel.Size = New System.Drawing.Size(64, 13)
        CellulareFLabel.TabIndex = 18
        CellulareFLabel.Text = "Cellulare F:"
        '
        'FaxFLabel
        '
        FaxFLabel.AutoSize = True
        FaxFLabel.Location = New System.Drawing.Point(235, 196)
        FaxFLabel.Name = "FaxFLabel"
        FaxFLabel.Size = New System.Drawing.Size(36, 13)
        FaxFLabel.TabIndex = 20
        FaxFLabel.Text = "Fax F:"
        '
        'EmailFLabel
        '
        EmailFLabel.AutoSize = True
        EmailFLabel.Location = New System.Drawing.Point(42, 249)
        EmailFLabel.Name = "EmailFLabel"
        EmailFLabel.Size = New System.Drawing.Size(46, 13)
        EmailFLabel.TabIndex = 22
        EmailFLabel.Text = "Email F:"
        '
        'SitoWebFLabel
        '
        SitoWebFLabel.AutoSize = True
        SitoWebFLabel.Location = New System.Drawing.Point(22, 326)
        SitoWebFLabel.Name = "SitoWebFLabel"
        SitoWebFLabel.Size = New System.Drawing.Size(66, 13)
        SitoWebFLabel.TabIndex = 24
        SitoWebFLabel.Text = "Sito Web F:"
        '
        'BancaLabel
        '
        BancaLabel.AutoSize = True
        BancaLabel.Location = New System.Drawing.Point(48, 271)
        BancaLabel.Name = "BancaLabel"
        BancaLabel.Size = New System.Drawing.Size(40, 13)
        BancaLabel.TabIndex = 26
        BancaLabel.Text = "Banca:"
        '
        'CodiceFornitoreLabel
        '
        CodiceFornitoreLabel.AutoSize = True
        CodiceFornitoreLabel.Location = New System.Drawing.Point(3, 15)
        CodiceFornitoreLabel.Name = "CodiceFornitoreLabel"
        CodiceFornitoreLabel.Size = New System.Drawing.Size(85, 13)
        CodiceFornitoreLabel.TabIndex = 28
        CodiceFornitoreLabel.Text = "Cod. Fornitore:"
        '
        'CodIBANLabel
        '
        CodIBANLabel.AutoSize = True
        CodIBANLabel.Location = New System.Drawing.Point(30, 300)
        CodIBANLabel.Name = "CodIBANLabel"
        CodIBANLabel.Size = New System.Drawing.Size(58, 13)
        CodIBANLabel.TabIndex = 30
        CodIBANLabel.Text = "Cod IBAN:"
        '
        'RiferimentoPersonaLabel
        '
        RiferimentoPersonaLabel.AutoSize = True
        RiferimentoPersonaLabel.Location = New System.Drawing.Point(17, 67)
        RiferimentoPersonaLabel.Name = "RiferimentoPersonaLabel"
        RiferimentoPersonaLabel.Size = New System.Drawing.Size(71, 13)
        RiferimentoPersonaLabel.TabIndex = 32
        RiferimentoPersonaLabel.Text = "Rif. Persona:"
        '
        'NoteFLabel
        '
        NoteFLabel.AutoSize = True
        NoteFLabel.Location = New System.Drawing.Point(44, 349)
        NoteFLabel.Name = "NoteFLabel"
        NoteFLabel.Size = New System.Drawing.Size(44, 13)
        NoteFLabel.TabIndex = 34
        NoteFLabel.Text = "Note F:"
        '
        'IDFornitoreTextBox
        '
        Me.IDFornitoreTextBox.Location = New System.Drawing.Point(311, 12)
        Me.IDFornitoreTextBox.Name = "IDFornitoreTextBox"
        Me.IDFornitoreTextBox.ReadOnly = True
        Me.IDFornitoreTextBox.Size = New System.Drawing.Size(80, 22)
        Me.IDFornitoreTextBox.TabIndex = 3
        Me.IDFornitoreTextBox.Visible = False
        '
        'SocietàFTextBox
        '
        Me.SocietàFTextBox.Location = New System.Drawing.Point(91, 38)
        Me.SocietàFTextBox.Name = "SocietàFTextBox"
        Me.SocietàFTextBox.ReadOnly = True
        Me.SocietàFTextBox.Size = New System.Drawing.Size(300, 22)
        Me.SocietàFTextBox.TabIndex = 5
        '
        'PivaFTextBox
        '
        Me.PivaFTextBox.Location = New System.Drawing.Point(91, 89)
        Me.PivaFTextBox.Name = "PivaFTextBox"
        Me.PivaFTextBox.ReadOnly = True
        Me.PivaFTextBox.Size = New System.Drawing.Size(300, 22)
        Me.PivaFTextBox.TabIndex = 7
        '
        'IndirizzoFTextBox
        '
        Me.IndirizzoFTextBox.Location = New System.Drawing.Point(91, 115)
        Me.IndirizzoFTextBox.Name = "IndirizzoFTextBox"
        Me.IndirizzoFTextBox.ReadOnly = True
        Me.IndirizzoFTextBox.Size = New System.Drawing.Size(300, 22)
        Me.IndirizzoFTextBox.TabIndex = 9
        '
        'CapFTextBox
        '
        Me.CapFTextBox.Location = New System.Drawing.Point(91, 141)
        Me.CapFTextBox.Name = "CapFTextBox"
        Me.CapFTextBox.ReadOnly = True
        Me.CapFTextBox.Size = New System.Drawing.Size(125, 22)
        Me.CapFTextBox.TabIndex = 11
        '
        'CittàFTextBox
        '
        Me.CittàFTextBox.Location = New System.Drawing.Point(91, 167)
        Me.CittàFTextBox.Name = "CittàFTextBox"
        Me.CittàFTextBox.ReadOnly = True
        Me.CittàFTextBox.Size = New System.Drawing.Size(125, 22)
        Me.CittàFTextBox.TabIndex = 13
        '
        'ProvinciaFTextBox
        '
        Me.ProvinciaFTextBox.Location = New System.Drawing.Point(298, 141)
        Me.ProvinciaFTextBox.Name = "ProvinciaFTextBox"
        Me.ProvinciaFTextBox.ReadOnly = True
        Me.ProvinciaFTextBox.Size = New System.Drawing.Size(93, 22)
        Me.ProvinciaFTextBox.TabIndex = 15
        '
        'TelefonoFTextBox
        '
        Me.TelefonoFTextBox.Location = New System.Drawing.Point(91, 193)
        Me.TelefonoFTextBox.Name = "TelefonoFTextBox"
        Me.TelefonoFTextBox.ReadOnly = True
        Me.TelefonoFTextBox.Size = New System.Drawing.Size(125, 22)
        Me.TelefonoFTextBox.TabIndex = 17
        '
        'CellulareFTextBox
        '
        Me.CellulareFTextBox.Location = New System.Drawing.Point(91, 219)
        Me.CellulareFTextBox.Name = "CellulareFTextBox"
        Me.CellulareFTextBox.ReadOnly = True
        Me.CellulareFTextBox.Size = New System.Drawing.Size(125, 22)
        Me.CellulareFTextBox.TabIndex = 19
        '
        'FaxFTextBox
        '
        Me.FaxFTextBox.Location = New System.Drawing.Point(277, 193)
        Me.FaxFTextBox.Name = "FaxFTextBox"
        Me.FaxFTextBox.ReadOnly = True
        Me.FaxFTextBox.Size = New System.Drawing.Size(114, 22)
        Me.FaxFTextBox.TabIndex = 21
        '
        'EmailFTextBox
        '
        Me.EmailFTextBox.Location = New System.Drawing.Point(91, 245)
        Me.EmailFTextBox.Name = "EmailFTextBox"
        Me.EmailFTextBox.ReadOnly = True
        Me.EmailFTextBox.Size = New System.Drawing.Size(300, 22)
        Me.EmailFTextBox.TabIndex = 23
        '
        'SitoWebFTextBox
        '
        Me.SitoWebFTextBox.Location = New System.Drawing.Point(91, 323)
        Me.SitoWebFTextBox.Name = "SitoWebFTextBox"
        Me.SitoWebFTextBox.ReadOnly = True
        Me.SitoWebFTextBox.Size = New System.Drawing.Size(300, 22)
        Me.SitoWebFTextBox.TabIndex = 25
        '
        'BancaTextBox
        '
        Me.BancaTextBox.Location = New System.Drawing.Point(91, 271)
        Me.BancaTextBox.Name = "BancaTextBox"
        Me.BancaTextBox.ReadOnly = True
        Me.BancaTextBox.Size = New System.Drawing.Size(300, 22)
        Me.BancaTextBox.TabIndex = 27
        '
        'CodiceFornitoreTextBox
        '
        Me.CodiceFornitoreTextBox.Location = New System.Drawing.Point(91, 12)
        Me.CodiceFornitoreTextBox.Name = "CodiceFornitoreTextBox"
        Me.CodiceFornitoreTextBox.ReadOnly = True
        Me.CodiceFornitoreTextBox.Size = New System.Drawing.Size(100, 22)
        Me.CodiceFornitoreTextBox.TabIndex = 29
        '
        'CodIBANTextBox
        '
        Me.CodIBANTextBox.Location = New System.Drawing.Point(91, 297)
        Me.CodIBANTextBox.Name = "CodIBANTextBox"
        Me.CodIBANTextBox.ReadOnly = True
        Me.CodIBANTextBox.Size = New System.Drawing.Size(300, 22)
        Me.CodIBANTextBox.TabIndex = 31
        '
        'RiferimentoPersonaTextBox
        '
        Me.RiferimentoPersonaTextBox.Location = New System.Drawing.Point(91, 64)
        Me.RiferimentoPersonaTextBox.Name = "RiferimentoPersonaTextBox"
        Me.RiferimentoPersonaTextBox.ReadOnly = True
        Me.RiferimentoPersonaTextBox.Size = New System.Drawing.Size(300, 22)
        Me.RiferimentoPersonaTextBox.TabIndex = 33
        '
        'NoteFTextBox
        '
        Me.NoteFTextBox.Location = New System.Drawing.Point(91, 349)
        Me.NoteFTextBox.Multiline = True
        Me.NoteFTextBox.Name = "NoteFTextBox"
        Me.NoteFTextBox.ReadOnly = True
        Me.NoteFTextBox.Size = New System.Drawing.Size(300, 59)
        Me.NoteFTextBox.TabIndex = 35
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel4.Controls.Add(Me.btnClose)
        Me.Panel4.Location = New System.Drawing.Point(6, 422)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(410, 44)
        Me.Panel4.TabIndex = 726
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BackColor = System.Drawing.Color.GhostWhite
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Image = My.Resources.Resources.win10_exit_32px
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose.Location = New System.Drawing.Point(297, 2)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(110, 40)
        Me.btnClose.TabIndex = 889
        Me.btnClose.Text = "Chiudi"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'InfoFornitore
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(422, 471)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(NoteFLabel)
        Me.Controls.Add(Me.NoteFTextBox)
        Me.Controls.Add(RiferimentoPersonaLabel)
        Me.Controls.Add(Me.RiferimentoPersonaTextBox)
        Me.Controls.Add(CodIBANLabel)
        Me.Controls.Add(Me.CodIBANTextBox)
        Me.Controls.Add(CodiceFornitoreLabel)
        Me.Controls.Add(Me.CodiceFornitoreTextBox)
        Me.Controls.Add(BancaLabel)
        Me.Controls.Add(Me.BancaTextBox)
        Me.Controls.Add(SitoWebFLabel)
        Me.Controls.Add(Me.SitoWebFTextBox)
        Me.Controls.Add(EmailFLabel)
        Me.Controls.Add(Me.EmailFTextBox)
        Me.Controls.Add(FaxFLabel)
        Me.Controls.Add(Me.FaxFTextBox)
        Me.Controls.Add(CellulareFLabel)
        Me.Controls.Add(Me.CellulareFTextBox)
        Me.Controls.Add(TelefonoFLabel)
        Me.Controls.Add(Me.TelefonoFTextBox)
        Me.Controls.Add(ProvinciaFLabel)
        Me.Controls.Add(Me.ProvinciaFTextBox)
        Me.Controls.Add(CittàFLabel)
        Me.Controls.Add(Me.CittàFTextBox)
        Me.Controls.Add(CapFLabel)
        Me.Controls.Add(Me.CapFTextBox)
        Me.Controls.Add(IndirizzoFLabel)
        Me.Controls.Add(Me.IndirizzoFTextBox)
        Me.Controls.Add(PivaFLabel)
        Me.Controls.Add(Me.PivaFTextBox)
        Me.Controls.Add(SocietàFLabel)
        Me.Controls.Add(Me.SocietàFTextBox)
        Me.Controls.Add(IDFornitoreLabel)
        Me.Controls.Add(Me.IDFornitoreTextBox)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InfoFornitore"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Info Fornitore"
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents IDFornitoreTextBox As TextBox
    Friend WithEvents SocietàFTextBox As TextBox
    Friend WithEvents PivaFTextBox As TextBox
    Friend WithEvents IndirizzoFTextBox As TextBox
    Friend WithEvents CapFTextBox As TextBox
    Friend WithEvents CittàFTextBox As TextBox
    Friend WithEvents ProvinciaFTextBox As TextBox
    Friend WithEvents TelefonoFTextBox As TextBox
    Friend WithEvents CellulareFTextBox As TextBox
    Friend WithEvents FaxFTextBox As TextBox
    Friend WithEvents EmailFTextBox As TextBox
    Friend WithEvents SitoWebFTextBox As TextBox
    Friend WithEvents BancaTextBox As TextBox
    Friend WithEvents CodiceFornitoreTextBox As TextBox
    Friend WithEvents CodIBANTextBox As TextBox
    Friend WithEvents RiferimentoPersonaTextBox As TextBox
    Friend WithEvents NoteFTextBox As TextBox
    Friend WithEvents Panel4 As Panel
    Friend WithEvents btnClose As Button
End Class
