<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInviaEmail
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
        Me.lblAccount = New System.Windows.Forms.Label()
        Me.cmbAccount = New System.Windows.Forms.ComboBox()
        Me.btnAccount = New System.Windows.Forms.Button()
        Me.lblDestinatario = New System.Windows.Forms.Label()
        Me.txtDestinatario = New System.Windows.Forms.TextBox()
        Me.btnRubrica = New System.Windows.Forms.Button()
        Me.lblCc = New System.Windows.Forms.Label()
        Me.txtCc = New System.Windows.Forms.TextBox()
        Me.lblCcn = New System.Windows.Forms.Label()
        Me.txtCcn = New System.Windows.Forms.TextBox()
        Me.lblModello = New System.Windows.Forms.Label()
        Me.cmbModello = New System.Windows.Forms.ComboBox()
        Me.btnModelli = New System.Windows.Forms.Button()
        Me.lblOggetto = New System.Windows.Forms.Label()
        Me.txtOggetto = New System.Windows.Forms.TextBox()
        Me.txtTesto = New System.Windows.Forms.TextBox()
        Me.lblAllegati = New System.Windows.Forms.Label()
        Me.lstAllegati = New System.Windows.Forms.ListBox()
        Me.btnAggiungiAllegato = New System.Windows.Forms.Button()
        Me.btnRimuoviAllegato = New System.Windows.Forms.Button()
        Me.chkInvioSeparato = New System.Windows.Forms.CheckBox()
        Me.lblStato = New System.Windows.Forms.Label()
        Me.btnInvia = New System.Windows.Forms.Button()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.panRubrica = New System.Windows.Forms.Panel()
        Me.lblRubrica = New System.Windows.Forms.Label()
        Me.txtCercaRubrica = New System.Windows.Forms.TextBox()
        Me.clbRubrica = New System.Windows.Forms.CheckedListBox()
        Me.btnAggiungiDestinatari = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.panRubrica.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblAccount
        '
        Me.lblAccount.Location = New System.Drawing.Point(15, 15)
        Me.lblAccount.Name = "lblAccount"
        Me.lblAccount.AutoSize = True
        Me.lblAccount.Text = "Account:"
        '
        'cmbAccount
        '
        Me.cmbAccount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAccount.Location = New System.Drawing.Point(100, 12)
        Me.cmbAccount.Name = "cmbAccount"
        Me.cmbAccount.Size = New System.Drawing.Size(330, 21)
        Me.cmbAccount.TabIndex = 0
        '
        'btnAccount
        '
        Me.btnAccount.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAccount.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAccount.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAccount.Location = New System.Drawing.Point(435, 11)
        Me.btnAccount.Name = "btnAccount"
        Me.btnAccount.Size = New System.Drawing.Size(30, 23)
        Me.btnAccount.TabIndex = 1
        Me.btnAccount.Text = "..."
        '
        'lblDestinatario
        '
        Me.lblDestinatario.Location = New System.Drawing.Point(15, 45)
        Me.lblDestinatario.Name = "lblDestinatario"
        Me.lblDestinatario.AutoSize = True
        Me.lblDestinatario.Text = "A:"
        '
        'txtDestinatario
        '
        Me.txtDestinatario.Location = New System.Drawing.Point(100, 42)
        Me.txtDestinatario.Name = "txtDestinatario"
        Me.txtDestinatario.Size = New System.Drawing.Size(330, 21)
        Me.txtDestinatario.TabIndex = 2
        '
        'btnRubrica
        '
        Me.btnRubrica.BackColor = System.Drawing.Color.GhostWhite
        Me.btnRubrica.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRubrica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRubrica.Location = New System.Drawing.Point(435, 41)
        Me.btnRubrica.Name = "btnRubrica"
        Me.btnRubrica.Size = New System.Drawing.Size(80, 23)
        Me.btnRubrica.TabIndex = 3
        Me.btnRubrica.Text = "Rubrica"
        '
        'lblCc
        '
        Me.lblCc.Location = New System.Drawing.Point(15, 75)
        Me.lblCc.Name = "lblCc"
        Me.lblCc.AutoSize = True
        Me.lblCc.Text = "Cc:"
        '
        'txtCc
        '
        Me.txtCc.Location = New System.Drawing.Point(100, 72)
        Me.txtCc.Name = "txtCc"
        Me.txtCc.Size = New System.Drawing.Size(415, 21)
        Me.txtCc.TabIndex = 4
        '
        'lblCcn
        '
        Me.lblCcn.Location = New System.Drawing.Point(15, 105)
        Me.lblCcn.Name = "lblCcn"
        Me.lblCcn.AutoSize = True
        Me.lblCcn.Text = "Ccn:"
        '
        'txtCcn
        '
        Me.txtCcn.Location = New System.Drawing.Point(100, 102)
        Me.txtCcn.Name = "txtCcn"
        Me.txtCcn.Size = New System.Drawing.Size(415, 21)
        Me.txtCcn.TabIndex = 5
        '
        'lblModello
        '
        Me.lblModello.Location = New System.Drawing.Point(15, 135)
        Me.lblModello.Name = "lblModello"
        Me.lblModello.AutoSize = True
        Me.lblModello.Text = "Modello:"
        '
        'cmbModello
        '
        Me.cmbModello.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbModello.Location = New System.Drawing.Point(100, 132)
        Me.cmbModello.Name = "cmbModello"
        Me.cmbModello.Size = New System.Drawing.Size(330, 21)
        Me.cmbModello.TabIndex = 6
        '
        'btnModelli
        '
        Me.btnModelli.BackColor = System.Drawing.Color.GhostWhite
        Me.btnModelli.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnModelli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnModelli.Location = New System.Drawing.Point(435, 131)
        Me.btnModelli.Name = "btnModelli"
        Me.btnModelli.Size = New System.Drawing.Size(80, 23)
        Me.btnModelli.TabIndex = 7
        Me.btnModelli.Text = "Modelli..."
        '
        'lblOggetto
        '
        Me.lblOggetto.Location = New System.Drawing.Point(15, 165)
        Me.lblOggetto.Name = "lblOggetto"
        Me.lblOggetto.AutoSize = True
        Me.lblOggetto.Text = "Oggetto:"
        '
        'txtOggetto
        '
        Me.txtOggetto.Location = New System.Drawing.Point(100, 162)
        Me.txtOggetto.Name = "txtOggetto"
        Me.txtOggetto.Size = New System.Drawing.Size(415, 21)
        Me.txtOggetto.TabIndex = 8
        '
        'txtTesto
        '
        Me.txtTesto.Multiline = True
        Me.txtTesto.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtTesto.Location = New System.Drawing.Point(15, 195)
        Me.txtTesto.Name = "txtTesto"
        Me.txtTesto.Size = New System.Drawing.Size(500, 240)
        Me.txtTesto.TabIndex = 9
        '
        'lblAllegati
        '
        Me.lblAllegati.Location = New System.Drawing.Point(15, 448)
        Me.lblAllegati.Name = "lblAllegati"
        Me.lblAllegati.AutoSize = True
        Me.lblAllegati.Text = "Allegati:"
        '
        'lstAllegati
        '
        Me.lstAllegati.Location = New System.Drawing.Point(100, 445)
        Me.lstAllegati.Name = "lstAllegati"
        Me.lstAllegati.Size = New System.Drawing.Size(320, 62)
        Me.lstAllegati.TabIndex = 10
        '
        'btnAggiungiAllegato
        '
        Me.btnAggiungiAllegato.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAggiungiAllegato.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAggiungiAllegato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAggiungiAllegato.Location = New System.Drawing.Point(425, 445)
        Me.btnAggiungiAllegato.Name = "btnAggiungiAllegato"
        Me.btnAggiungiAllegato.Size = New System.Drawing.Size(90, 27)
        Me.btnAggiungiAllegato.TabIndex = 11
        Me.btnAggiungiAllegato.Text = "Aggiungi..."
        '
        'btnRimuoviAllegato
        '
        Me.btnRimuoviAllegato.BackColor = System.Drawing.Color.GhostWhite
        Me.btnRimuoviAllegato.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRimuoviAllegato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRimuoviAllegato.Location = New System.Drawing.Point(425, 478)
        Me.btnRimuoviAllegato.Name = "btnRimuoviAllegato"
        Me.btnRimuoviAllegato.Size = New System.Drawing.Size(90, 27)
        Me.btnRimuoviAllegato.TabIndex = 12
        Me.btnRimuoviAllegato.Text = "Rimuovi"
        '
        'chkInvioSeparato
        '
        Me.chkInvioSeparato.Location = New System.Drawing.Point(15, 520)
        Me.chkInvioSeparato.Name = "chkInvioSeparato"
        Me.chkInvioSeparato.Size = New System.Drawing.Size(260, 20)
        Me.chkInvioSeparato.TabIndex = 13
        Me.chkInvioSeparato.Text = "Un messaggio per ogni destinatario"
        '
        'lblStato
        '
        Me.lblStato.ForeColor = System.Drawing.Color.DimGray
        Me.lblStato.Location = New System.Drawing.Point(15, 545)
        Me.lblStato.Name = "lblStato"
        Me.lblStato.Size = New System.Drawing.Size(270, 15)
        '
        'btnInvia
        '
        Me.btnInvia.BackColor = System.Drawing.Color.GhostWhite
        Me.btnInvia.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInvia.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInvia.Location = New System.Drawing.Point(290, 520)
        Me.btnInvia.Name = "btnInvia"
        Me.btnInvia.Size = New System.Drawing.Size(110, 32)
        Me.btnInvia.TabIndex = 14
        Me.btnInvia.Text = "Invia"
        '
        'btnChiudi
        '
        Me.btnChiudi.BackColor = System.Drawing.Color.GhostWhite
        Me.btnChiudi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnChiudi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnChiudi.Location = New System.Drawing.Point(405, 520)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(110, 32)
        Me.btnChiudi.TabIndex = 15
        Me.btnChiudi.Text = "Chiudi"
        '
        'panRubrica
        '
        Me.panRubrica.Controls.Add(Me.btnAggiungiDestinatari)
        Me.panRubrica.Controls.Add(Me.clbRubrica)
        Me.panRubrica.Controls.Add(Me.txtCercaRubrica)
        Me.panRubrica.Controls.Add(Me.lblRubrica)
        Me.panRubrica.Location = New System.Drawing.Point(530, 12)
        Me.panRubrica.Name = "panRubrica"
        Me.panRubrica.Size = New System.Drawing.Size(240, 545)
        Me.panRubrica.TabIndex = 16
        Me.panRubrica.Visible = False
        '
        'lblRubrica
        '
        Me.lblRubrica.Location = New System.Drawing.Point(0, 0)
        Me.lblRubrica.Name = "lblRubrica"
        Me.lblRubrica.AutoSize = True
        Me.lblRubrica.Text = "Nominativi con e-mail:"
        '
        'txtCercaRubrica
        '
        Me.txtCercaRubrica.Location = New System.Drawing.Point(0, 18)
        Me.txtCercaRubrica.Name = "txtCercaRubrica"
        Me.txtCercaRubrica.Size = New System.Drawing.Size(240, 21)
        Me.txtCercaRubrica.TabIndex = 17
        '
        'clbRubrica
        '
        Me.clbRubrica.Location = New System.Drawing.Point(0, 43)
        Me.clbRubrica.Name = "clbRubrica"
        Me.clbRubrica.Size = New System.Drawing.Size(240, 460)
        Me.clbRubrica.TabIndex = 18
        Me.clbRubrica.CheckOnClick = True
        '
        'btnAggiungiDestinatari
        '
        Me.btnAggiungiDestinatari.BackColor = System.Drawing.Color.GhostWhite
        Me.btnAggiungiDestinatari.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAggiungiDestinatari.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAggiungiDestinatari.Location = New System.Drawing.Point(0, 508)
        Me.btnAggiungiDestinatari.Name = "btnAggiungiDestinatari"
        Me.btnAggiungiDestinatari.Size = New System.Drawing.Size(240, 32)
        Me.btnAggiungiDestinatari.TabIndex = 19
        Me.btnAggiungiDestinatari.Text = "Aggiungi ai destinatari"
        '
        'OpenFileDialog1
        '
        '
        'frmInviaEmail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(530, 570)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Controls.Add(Me.panRubrica)
        Me.Controls.Add(Me.btnChiudi)
        Me.Controls.Add(Me.btnInvia)
        Me.Controls.Add(Me.lblStato)
        Me.Controls.Add(Me.chkInvioSeparato)
        Me.Controls.Add(Me.btnRimuoviAllegato)
        Me.Controls.Add(Me.btnAggiungiAllegato)
        Me.Controls.Add(Me.lstAllegati)
        Me.Controls.Add(Me.lblAllegati)
        Me.Controls.Add(Me.txtTesto)
        Me.Controls.Add(Me.txtOggetto)
        Me.Controls.Add(Me.lblOggetto)
        Me.Controls.Add(Me.btnModelli)
        Me.Controls.Add(Me.cmbModello)
        Me.Controls.Add(Me.lblModello)
        Me.Controls.Add(Me.txtCcn)
        Me.Controls.Add(Me.lblCcn)
        Me.Controls.Add(Me.txtCc)
        Me.Controls.Add(Me.lblCc)
        Me.Controls.Add(Me.btnRubrica)
        Me.Controls.Add(Me.txtDestinatario)
        Me.Controls.Add(Me.lblDestinatario)
        Me.Controls.Add(Me.btnAccount)
        Me.Controls.Add(Me.cmbAccount)
        Me.Controls.Add(Me.lblAccount)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.CancelButton = Me.btnChiudi
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frmInviaEmail"
        Me.Text = "Invio e-mail"
        Me.panRubrica.ResumeLayout(False)
        Me.panRubrica.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblAccount As System.Windows.Forms.Label
    Friend WithEvents cmbAccount As System.Windows.Forms.ComboBox
    Friend WithEvents btnAccount As System.Windows.Forms.Button
    Friend WithEvents lblDestinatario As System.Windows.Forms.Label
    Friend WithEvents txtDestinatario As System.Windows.Forms.TextBox
    Friend WithEvents btnRubrica As System.Windows.Forms.Button
    Friend WithEvents lblCc As System.Windows.Forms.Label
    Friend WithEvents txtCc As System.Windows.Forms.TextBox
    Friend WithEvents lblCcn As System.Windows.Forms.Label
    Friend WithEvents txtCcn As System.Windows.Forms.TextBox
    Friend WithEvents lblModello As System.Windows.Forms.Label
    Friend WithEvents cmbModello As System.Windows.Forms.ComboBox
    Friend WithEvents btnModelli As System.Windows.Forms.Button
    Friend WithEvents lblOggetto As System.Windows.Forms.Label
    Friend WithEvents txtOggetto As System.Windows.Forms.TextBox
    Friend WithEvents txtTesto As System.Windows.Forms.TextBox
    Friend WithEvents lblAllegati As System.Windows.Forms.Label
    Friend WithEvents lstAllegati As System.Windows.Forms.ListBox
    Friend WithEvents btnAggiungiAllegato As System.Windows.Forms.Button
    Friend WithEvents btnRimuoviAllegato As System.Windows.Forms.Button
    Friend WithEvents chkInvioSeparato As System.Windows.Forms.CheckBox
    Friend WithEvents lblStato As System.Windows.Forms.Label
    Friend WithEvents btnInvia As System.Windows.Forms.Button
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
    Friend WithEvents panRubrica As System.Windows.Forms.Panel
    Friend WithEvents lblRubrica As System.Windows.Forms.Label
    Friend WithEvents txtCercaRubrica As System.Windows.Forms.TextBox
    Friend WithEvents clbRubrica As System.Windows.Forms.CheckedListBox
    Friend WithEvents btnAggiungiDestinatari As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
