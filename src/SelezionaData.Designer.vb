<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelezionaData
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SelezionaData))
        Me.panDate = New System.Windows.Forms.Panel()
        Me.btnCancella = New System.Windows.Forms.Button()
        Me.btnEsci = New System.Windows.Forms.Button()
        Me.MonthCalendar1 = New System.Windows.Forms.MonthCalendar()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.panDate.SuspendLayout()
        Me.SuspendLayout()
        '
        'panDate
        '
        Me.panDate.BackColor = System.Drawing.SystemColors.Control
        Me.panDate.Controls.Add(Me.btnCancella)
        Me.panDate.Controls.Add(Me.btnEsci)
        Me.panDate.Controls.Add(Me.MonthCalendar1)
        Me.panDate.Controls.Add(Me.OK_Button)
        Me.panDate.Location = New System.Drawing.Point(2, 5)
        Me.panDate.Name = "panDate"
        Me.panDate.Size = New System.Drawing.Size(262, 215)
        Me.panDate.TabIndex = 43
        '
        'btnCancella
        '
        Me.btnCancella.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnCancella.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.btnCancella.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCancella.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancella.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancella.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnCancella.ForeColor = System.Drawing.Color.White
        Me.btnCancella.Location = New System.Drawing.Point(17, 184)
        Me.btnCancella.Name = "btnCancella"
        Me.btnCancella.Size = New System.Drawing.Size(76, 23)
        Me.btnCancella.TabIndex = 40
        Me.btnCancella.Text = "CANCELLA"
        Me.btnCancella.UseVisualStyleBackColor = False
        Me.btnCancella.Visible = False
        '
        'btnEsci
        '
        Me.btnEsci.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnEsci.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.btnEsci.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnEsci.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEsci.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEsci.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnEsci.ForeColor = System.Drawing.Color.White
        Me.btnEsci.Location = New System.Drawing.Point(169, 184)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(76, 23)
        Me.btnEsci.TabIndex = 39
        Me.btnEsci.Text = "CHIUDI"
        Me.btnEsci.UseVisualStyleBackColor = False
        '
        'MonthCalendar1
        '
        Me.MonthCalendar1.BackColor = System.Drawing.Color.GhostWhite
        Me.MonthCalendar1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MonthCalendar1.Location = New System.Drawing.Point(18, 10)
        Me.MonthCalendar1.Name = "MonthCalendar1"
        Me.MonthCalendar1.TabIndex = 38
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.OK_Button.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.OK_Button.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OK_Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OK_Button.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.OK_Button.ForeColor = System.Drawing.Color.White
        Me.OK_Button.Location = New System.Drawing.Point(93, 184)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(76, 23)
        Me.OK_Button.TabIndex = 37
        Me.OK_Button.Text = "OK"
        Me.OK_Button.UseVisualStyleBackColor = False
        '
        'SelezionaData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(266, 224)
        Me.ControlBox = False
        Me.Controls.Add(Me.panDate)
        Me.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SelezionaData"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Seleziona Data"
        Me.panDate.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panDate As System.Windows.Forms.Panel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents MonthCalendar1 As System.Windows.Forms.MonthCalendar
    Friend WithEvents btnEsci As Button
    Friend WithEvents btnCancella As Button
End Class
