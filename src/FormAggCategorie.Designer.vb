<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormAggCategorie
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbCategoriaDa = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDescrizione = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbCategoriaA = New System.Windows.Forms.ComboBox()
        Me.chkAggiornaMovimenti = New System.Windows.Forms.CheckBox()
        Me.lblConteggio = New System.Windows.Forms.Label()
        Me.btnAnteprima = New System.Windows.Forms.Button()
        Me.btnAggiorna = New System.Windows.Forms.Button()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(440, 30)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Sposta nella nuova categoria gli articoli della categoria di partenza (e, se indicato, solo quelli con la descrizione che contiene il testo)."
        Me.Label1.AutoSize = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 15)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Categoria di partenza"
        '
        'cmbCategoriaDa
        '
        Me.cmbCategoriaDa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategoriaDa.FormattingEnabled = True
        Me.cmbCategoriaDa.Location = New System.Drawing.Point(150, 49)
        Me.cmbCategoriaDa.Name = "cmbCategoriaDa"
        Me.cmbCategoriaDa.Size = New System.Drawing.Size(300, 21)
        Me.cmbCategoriaDa.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 84)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 15)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Descrizione contiene"
        '
        'txtDescrizione
        '
        Me.txtDescrizione.Location = New System.Drawing.Point(150, 81)
        Me.txtDescrizione.Name = "txtDescrizione"
        Me.txtDescrizione.Size = New System.Drawing.Size(300, 21)
        Me.txtDescrizione.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 116)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 15)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Nuova categoria"
        '
        'cmbCategoriaA
        '
        Me.cmbCategoriaA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategoriaA.FormattingEnabled = True
        Me.cmbCategoriaA.Location = New System.Drawing.Point(150, 113)
        Me.cmbCategoriaA.Name = "cmbCategoriaA"
        Me.cmbCategoriaA.Size = New System.Drawing.Size(300, 21)
        Me.cmbCategoriaA.TabIndex = 6
        '
        'chkAggiornaMovimenti
        '
        Me.chkAggiornaMovimenti.AutoSize = True
        Me.chkAggiornaMovimenti.Location = New System.Drawing.Point(12, 146)
        Me.chkAggiornaMovimenti.Name = "chkAggiornaMovimenti"
        Me.chkAggiornaMovimenti.Size = New System.Drawing.Size(420, 17)
        Me.chkAggiornaMovimenti.TabIndex = 7
        Me.chkAggiornaMovimenti.Text = "Aggiorna la categoria anche nei movimenti e nelle righe dei documenti"
        Me.chkAggiornaMovimenti.Checked = True
        '
        'lblConteggio
        '
        Me.lblConteggio.AutoSize = True
        Me.lblConteggio.Location = New System.Drawing.Point(12, 176)
        Me.lblConteggio.Name = "lblConteggio"
        Me.lblConteggio.Size = New System.Drawing.Size(440, 15)
        Me.lblConteggio.TabIndex = 8
        Me.lblConteggio.Text = ""
        '
        'btnAnteprima
        '
        Me.btnAnteprima.Location = New System.Drawing.Point(175, 248)
        Me.btnAnteprima.Name = "btnAnteprima"
        Me.btnAnteprima.Size = New System.Drawing.Size(85, 28)
        Me.btnAnteprima.TabIndex = 9
        Me.btnAnteprima.Text = "Conta"
        Me.btnAnteprima.UseVisualStyleBackColor = True
        '
        'btnAggiorna
        '
        Me.btnAggiorna.Location = New System.Drawing.Point(270, 248)
        Me.btnAggiorna.Name = "btnAggiorna"
        Me.btnAggiorna.Size = New System.Drawing.Size(85, 28)
        Me.btnAggiorna.TabIndex = 10
        Me.btnAggiorna.Text = "Aggiorna"
        Me.btnAggiorna.UseVisualStyleBackColor = True
        '
        'btnChiudi
        '
        Me.btnChiudi.Location = New System.Drawing.Point(365, 248)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(85, 28)
        Me.btnChiudi.TabIndex = 11
        Me.btnChiudi.Text = "Chiudi"
        Me.btnChiudi.UseVisualStyleBackColor = True
        '
        'FormAggCategorie
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.CancelButton = Me.btnChiudi
        Me.ClientSize = New System.Drawing.Size(470, 290)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbCategoriaDa)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtDescrizione)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmbCategoriaA)
        Me.Controls.Add(Me.chkAggiornaMovimenti)
        Me.Controls.Add(Me.lblConteggio)
        Me.Controls.Add(Me.btnAnteprima)
        Me.Controls.Add(Me.btnAggiorna)
        Me.Controls.Add(Me.btnChiudi)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "FormAggCategorie"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Aggiorna Categorie Articoli"
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbCategoriaDa As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDescrizione As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbCategoriaA As System.Windows.Forms.ComboBox
    Friend WithEvents chkAggiornaMovimenti As System.Windows.Forms.CheckBox
    Friend WithEvents lblConteggio As System.Windows.Forms.Label
    Friend WithEvents btnAnteprima As System.Windows.Forms.Button
    Friend WithEvents btnAggiorna As System.Windows.Forms.Button
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
End Class
