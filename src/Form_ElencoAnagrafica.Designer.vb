<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_ElencoAnagrafica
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.opzTutti = New System.Windows.Forms.RadioButton()
        Me.opzClienti = New System.Windows.Forms.RadioButton()
        Me.opzFornitori = New System.Windows.Forms.RadioButton()
        Me.opzAgenti = New System.Windows.Forms.RadioButton()
        Me.chkMostraDisabilitati = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCercaNominativo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCitta = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtProvincia = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtPivaCF = New System.Windows.Forms.TextBox()
        Me.dgNominativi = New System.Windows.Forms.DataGridView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblNumRec = New System.Windows.Forms.Label()
        Me.btnSelezionaTutti = New System.Windows.Forms.Button()
        Me.btnNuovo = New System.Windows.Forms.Button()
        Me.btnApri = New System.Windows.Forms.Button()
        Me.btnEsporta = New System.Windows.Forms.Button()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.colSeleziona = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colIDAnagrafica = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTipoContatto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Codice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_DescrizioneNominativo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Cognome = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Nome = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_DataDiNascita = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Piva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_CodiceFiscale = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Indirizzo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Cap = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Città = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Provincia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Nazione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Telefono = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Cellulare = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Fax = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Email = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_SitoWeb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Banca = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_IBAN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Fido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Sconto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_PasswordWeb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.dgNominativi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.opzTutti)
        Me.Panel1.Controls.Add(Me.opzClienti)
        Me.Panel1.Controls.Add(Me.opzFornitori)
        Me.Panel1.Controls.Add(Me.opzAgenti)
        Me.Panel1.Controls.Add(Me.chkMostraDisabilitati)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txtCercaNominativo)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtCitta)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.txtProvincia)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txtPivaCF)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1100, 70)
        Me.Panel1.TabIndex = 0
        '
        'opzTutti
        '
        Me.opzTutti.AutoSize = True
        Me.opzTutti.Location = New System.Drawing.Point(10, 10)
        Me.opzTutti.Name = "opzTutti"
        Me.opzTutti.Size = New System.Drawing.Size(120, 17)
        Me.opzTutti.TabIndex = 0
        Me.opzTutti.Text = "Clienti e fornitori"
        Me.opzTutti.Checked = True
        '
        'opzClienti
        '
        Me.opzClienti.AutoSize = True
        Me.opzClienti.Location = New System.Drawing.Point(140, 10)
        Me.opzClienti.Name = "opzClienti"
        Me.opzClienti.Size = New System.Drawing.Size(70, 17)
        Me.opzClienti.TabIndex = 1
        Me.opzClienti.Text = "Clienti"
        '
        'opzFornitori
        '
        Me.opzFornitori.AutoSize = True
        Me.opzFornitori.Location = New System.Drawing.Point(214, 10)
        Me.opzFornitori.Name = "opzFornitori"
        Me.opzFornitori.Size = New System.Drawing.Size(80, 17)
        Me.opzFornitori.TabIndex = 2
        Me.opzFornitori.Text = "Fornitori"
        '
        'opzAgenti
        '
        Me.opzAgenti.AutoSize = True
        Me.opzAgenti.Location = New System.Drawing.Point(298, 10)
        Me.opzAgenti.Name = "opzAgenti"
        Me.opzAgenti.Size = New System.Drawing.Size(70, 17)
        Me.opzAgenti.TabIndex = 3
        Me.opzAgenti.Text = "Agenti"
        '
        'chkMostraDisabilitati
        '
        Me.chkMostraDisabilitati.AutoSize = True
        Me.chkMostraDisabilitati.Location = New System.Drawing.Point(380, 10)
        Me.chkMostraDisabilitati.Name = "chkMostraDisabilitati"
        Me.chkMostraDisabilitati.Size = New System.Drawing.Size(150, 17)
        Me.chkMostraDisabilitati.TabIndex = 4
        Me.chkMostraDisabilitati.Text = "Mostra anche disabilitati"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 15)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Nominativo"
        '
        'txtCercaNominativo
        '
        Me.txtCercaNominativo.Location = New System.Drawing.Point(100, 39)
        Me.txtCercaNominativo.Name = "txtCercaNominativo"
        Me.txtCercaNominativo.Size = New System.Drawing.Size(200, 21)
        Me.txtCercaNominativo.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(310, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 15)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Città"
        '
        'txtCitta
        '
        Me.txtCitta.Location = New System.Drawing.Point(348, 39)
        Me.txtCitta.Name = "txtCitta"
        Me.txtCitta.Size = New System.Drawing.Size(140, 21)
        Me.txtCitta.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(496, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 15)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Prov."
        '
        'txtProvincia
        '
        Me.txtProvincia.Location = New System.Drawing.Point(530, 39)
        Me.txtProvincia.Name = "txtProvincia"
        Me.txtProvincia.Size = New System.Drawing.Size(40, 21)
        Me.txtProvincia.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(580, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 15)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "P.IVA / C.F."
        '
        'txtPivaCF
        '
        Me.txtPivaCF.Location = New System.Drawing.Point(660, 39)
        Me.txtPivaCF.Name = "txtPivaCF"
        Me.txtPivaCF.Size = New System.Drawing.Size(140, 21)
        Me.txtPivaCF.TabIndex = 12
        '
        'dgNominativi
        '
        Me.dgNominativi.AllowUserToAddRows = False
        Me.dgNominativi.AllowUserToDeleteRows = False
        Me.dgNominativi.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgNominativi.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgNominativi.RowHeadersVisible = False
        Me.dgNominativi.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgNominativi.AutoGenerateColumns = False
        Me.dgNominativi.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSeleziona, Me.colIDAnagrafica, Me.colTipoContatto, Me.col_Codice, Me.col_DescrizioneNominativo, Me.col_Cognome, Me.col_Nome, Me.col_DataDiNascita, Me.col_Piva, Me.col_CodiceFiscale, Me.col_Indirizzo, Me.col_Cap, Me.col_Città, Me.col_Provincia, Me.col_Nazione, Me.col_Telefono, Me.col_Cellulare, Me.col_Fax, Me.col_Email, Me.col_SitoWeb, Me.col_Banca, Me.col_IBAN, Me.col_Fido, Me.col_Sconto, Me.col_PasswordWeb})
        Me.dgNominativi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgNominativi.Location = New System.Drawing.Point(0, 70)
        Me.dgNominativi.Name = "dgNominativi"
        Me.dgNominativi.Size = New System.Drawing.Size(1100, 506)
        Me.dgNominativi.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblNumRec)
        Me.Panel2.Controls.Add(Me.btnSelezionaTutti)
        Me.Panel2.Controls.Add(Me.btnNuovo)
        Me.Panel2.Controls.Add(Me.btnApri)
        Me.Panel2.Controls.Add(Me.btnEsporta)
        Me.Panel2.Controls.Add(Me.btnChiudi)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 576)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1100, 44)
        Me.Panel2.TabIndex = 2
        '
        'lblNumRec
        '
        Me.lblNumRec.AutoSize = True
        Me.lblNumRec.Location = New System.Drawing.Point(10, 15)
        Me.lblNumRec.Name = "lblNumRec"
        Me.lblNumRec.Size = New System.Drawing.Size(160, 15)
        Me.lblNumRec.TabIndex = 0
        Me.lblNumRec.Text = ""
        '
        'btnSelezionaTutti
        '
        Me.btnSelezionaTutti.Location = New System.Drawing.Point(180, 9)
        Me.btnSelezionaTutti.Name = "btnSelezionaTutti"
        Me.btnSelezionaTutti.Size = New System.Drawing.Size(110, 27)
        Me.btnSelezionaTutti.TabIndex = 1
        Me.btnSelezionaTutti.Text = "Seleziona tutti"
        Me.btnSelezionaTutti.UseVisualStyleBackColor = True
        '
        'btnNuovo
        '
        Me.btnNuovo.Location = New System.Drawing.Point(600, 9)
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.Size = New System.Drawing.Size(90, 27)
        Me.btnNuovo.TabIndex = 2
        Me.btnNuovo.Text = "Nuovo"
        Me.btnNuovo.UseVisualStyleBackColor = True
        '
        'btnApri
        '
        Me.btnApri.Location = New System.Drawing.Point(696, 9)
        Me.btnApri.Name = "btnApri"
        Me.btnApri.Size = New System.Drawing.Size(90, 27)
        Me.btnApri.TabIndex = 3
        Me.btnApri.Text = "Apri"
        Me.btnApri.UseVisualStyleBackColor = True
        '
        'btnEsporta
        '
        Me.btnEsporta.Location = New System.Drawing.Point(792, 9)
        Me.btnEsporta.Name = "btnEsporta"
        Me.btnEsporta.Size = New System.Drawing.Size(110, 27)
        Me.btnEsporta.TabIndex = 4
        Me.btnEsporta.Text = "Esporta"
        Me.btnEsporta.UseVisualStyleBackColor = True
        '
        'btnChiudi
        '
        Me.btnChiudi.Location = New System.Drawing.Point(1000, 9)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(90, 27)
        Me.btnChiudi.TabIndex = 5
        Me.btnChiudi.Text = "Chiudi"
        Me.btnChiudi.UseVisualStyleBackColor = True
        '
        'colSeleziona
        '
        Me.colSeleziona.DataPropertyName = "Seleziona"
        Me.colSeleziona.HeaderText = ""
        Me.colSeleziona.Name = "colSeleziona"
        Me.colSeleziona.Width = 30
        '
        'colIDAnagrafica
        '
        Me.colIDAnagrafica.DataPropertyName = "IDAnagrafica"
        Me.colIDAnagrafica.HeaderText = "ID"
        Me.colIDAnagrafica.Name = "colIDAnagrafica"
        Me.colIDAnagrafica.ReadOnly = True
        Me.colIDAnagrafica.Width = 40
        Me.colIDAnagrafica.Visible = False
        '
        'colTipoContatto
        '
        Me.colTipoContatto.DataPropertyName = "TipoContatto"
        Me.colTipoContatto.HeaderText = "Tipo"
        Me.colTipoContatto.Name = "colTipoContatto"
        Me.colTipoContatto.ReadOnly = True
        Me.colTipoContatto.Width = 40
        Me.colTipoContatto.Visible = False
        '
        'col_Codice
        '
        Me.col_Codice.DataPropertyName = "Codice"
        Me.col_Codice.HeaderText = "Codice"
        Me.col_Codice.Name = "col_Codice"
        Me.col_Codice.ReadOnly = True
        Me.col_Codice.Width = 100
        '
        'col_DescrizioneNominativo
        '
        Me.col_DescrizioneNominativo.DataPropertyName = "DescrizioneNominativo"
        Me.col_DescrizioneNominativo.HeaderText = "Nominativo"
        Me.col_DescrizioneNominativo.Name = "col_DescrizioneNominativo"
        Me.col_DescrizioneNominativo.ReadOnly = True
        Me.col_DescrizioneNominativo.Width = 100
        '
        'col_Cognome
        '
        Me.col_Cognome.DataPropertyName = "Cognome"
        Me.col_Cognome.HeaderText = "Cognome"
        Me.col_Cognome.Name = "col_Cognome"
        Me.col_Cognome.ReadOnly = True
        Me.col_Cognome.Width = 100
        '
        'col_Nome
        '
        Me.col_Nome.DataPropertyName = "Nome"
        Me.col_Nome.HeaderText = "Nome"
        Me.col_Nome.Name = "col_Nome"
        Me.col_Nome.ReadOnly = True
        Me.col_Nome.Width = 100
        '
        'col_DataDiNascita
        '
        Me.col_DataDiNascita.DataPropertyName = "DataDiNascita"
        Me.col_DataDiNascita.HeaderText = "Data di nascita"
        Me.col_DataDiNascita.Name = "col_DataDiNascita"
        Me.col_DataDiNascita.ReadOnly = True
        Me.col_DataDiNascita.Width = 100
        '
        'col_Piva
        '
        Me.col_Piva.DataPropertyName = "Piva"
        Me.col_Piva.HeaderText = "Partita IVA"
        Me.col_Piva.Name = "col_Piva"
        Me.col_Piva.ReadOnly = True
        Me.col_Piva.Width = 100
        '
        'col_CodiceFiscale
        '
        Me.col_CodiceFiscale.DataPropertyName = "CodiceFiscale"
        Me.col_CodiceFiscale.HeaderText = "Codice fiscale"
        Me.col_CodiceFiscale.Name = "col_CodiceFiscale"
        Me.col_CodiceFiscale.ReadOnly = True
        Me.col_CodiceFiscale.Width = 100
        '
        'col_Indirizzo
        '
        Me.col_Indirizzo.DataPropertyName = "Indirizzo"
        Me.col_Indirizzo.HeaderText = "Indirizzo"
        Me.col_Indirizzo.Name = "col_Indirizzo"
        Me.col_Indirizzo.ReadOnly = True
        Me.col_Indirizzo.Width = 100
        '
        'col_Cap
        '
        Me.col_Cap.DataPropertyName = "Cap"
        Me.col_Cap.HeaderText = "CAP"
        Me.col_Cap.Name = "col_Cap"
        Me.col_Cap.ReadOnly = True
        Me.col_Cap.Width = 100
        '
        'col_Città
        '
        Me.col_Città.DataPropertyName = "Città"
        Me.col_Città.HeaderText = "Città"
        Me.col_Città.Name = "col_Città"
        Me.col_Città.ReadOnly = True
        Me.col_Città.Width = 100
        '
        'col_Provincia
        '
        Me.col_Provincia.DataPropertyName = "Provincia"
        Me.col_Provincia.HeaderText = "Prov."
        Me.col_Provincia.Name = "col_Provincia"
        Me.col_Provincia.ReadOnly = True
        Me.col_Provincia.Width = 100
        '
        'col_Nazione
        '
        Me.col_Nazione.DataPropertyName = "Nazione"
        Me.col_Nazione.HeaderText = "Nazione"
        Me.col_Nazione.Name = "col_Nazione"
        Me.col_Nazione.ReadOnly = True
        Me.col_Nazione.Width = 100
        '
        'col_Telefono
        '
        Me.col_Telefono.DataPropertyName = "Telefono"
        Me.col_Telefono.HeaderText = "Telefono"
        Me.col_Telefono.Name = "col_Telefono"
        Me.col_Telefono.ReadOnly = True
        Me.col_Telefono.Width = 100
        '
        'col_Cellulare
        '
        Me.col_Cellulare.DataPropertyName = "Cellulare"
        Me.col_Cellulare.HeaderText = "Cellulare"
        Me.col_Cellulare.Name = "col_Cellulare"
        Me.col_Cellulare.ReadOnly = True
        Me.col_Cellulare.Width = 100
        '
        'col_Fax
        '
        Me.col_Fax.DataPropertyName = "Fax"
        Me.col_Fax.HeaderText = "Fax"
        Me.col_Fax.Name = "col_Fax"
        Me.col_Fax.ReadOnly = True
        Me.col_Fax.Width = 100
        '
        'col_Email
        '
        Me.col_Email.DataPropertyName = "Email"
        Me.col_Email.HeaderText = "Email"
        Me.col_Email.Name = "col_Email"
        Me.col_Email.ReadOnly = True
        Me.col_Email.Width = 100
        '
        'col_SitoWeb
        '
        Me.col_SitoWeb.DataPropertyName = "SitoWeb"
        Me.col_SitoWeb.HeaderText = "Sito web"
        Me.col_SitoWeb.Name = "col_SitoWeb"
        Me.col_SitoWeb.ReadOnly = True
        Me.col_SitoWeb.Width = 100
        '
        'col_Banca
        '
        Me.col_Banca.DataPropertyName = "Banca"
        Me.col_Banca.HeaderText = "Banca"
        Me.col_Banca.Name = "col_Banca"
        Me.col_Banca.ReadOnly = True
        Me.col_Banca.Width = 100
        '
        'col_IBAN
        '
        Me.col_IBAN.DataPropertyName = "IBAN"
        Me.col_IBAN.HeaderText = "IBAN"
        Me.col_IBAN.Name = "col_IBAN"
        Me.col_IBAN.ReadOnly = True
        Me.col_IBAN.Width = 100
        '
        'col_Fido
        '
        Me.col_Fido.DataPropertyName = "Fido"
        Dim col_FidoStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        col_FidoStyle.Format = "N2"
        col_FidoStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.col_Fido.DefaultCellStyle = col_FidoStyle
        Me.col_Fido.HeaderText = "Fido"
        Me.col_Fido.Name = "col_Fido"
        Me.col_Fido.ReadOnly = True
        Me.col_Fido.Width = 100
        '
        'col_Sconto
        '
        Me.col_Sconto.DataPropertyName = "Sconto"
        Dim col_ScontoStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        col_ScontoStyle.Format = "N2"
        col_ScontoStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.col_Sconto.DefaultCellStyle = col_ScontoStyle
        Me.col_Sconto.HeaderText = "Sconto"
        Me.col_Sconto.Name = "col_Sconto"
        Me.col_Sconto.ReadOnly = True
        Me.col_Sconto.Width = 100
        '
        'col_PasswordWeb
        '
        Me.col_PasswordWeb.DataPropertyName = "PasswordWeb"
        Me.col_PasswordWeb.HeaderText = "Password web"
        Me.col_PasswordWeb.Name = "col_PasswordWeb"
        Me.col_PasswordWeb.ReadOnly = True
        Me.col_PasswordWeb.Width = 100
        '
        'Form_ElencoAnagrafica
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.CancelButton = Me.btnChiudi
        Me.ClientSize = New System.Drawing.Size(1100, 620)
        Me.Controls.Add(Me.dgNominativi)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "Form_ElencoAnagrafica"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Elenco Nominativi"
        CType(Me.dgNominativi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents opzTutti As System.Windows.Forms.RadioButton
    Friend WithEvents opzClienti As System.Windows.Forms.RadioButton
    Friend WithEvents opzFornitori As System.Windows.Forms.RadioButton
    Friend WithEvents opzAgenti As System.Windows.Forms.RadioButton
    Friend WithEvents chkMostraDisabilitati As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCercaNominativo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCitta As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtProvincia As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtPivaCF As System.Windows.Forms.TextBox
    Friend WithEvents dgNominativi As System.Windows.Forms.DataGridView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblNumRec As System.Windows.Forms.Label
    Friend WithEvents btnSelezionaTutti As System.Windows.Forms.Button
    Friend WithEvents btnNuovo As System.Windows.Forms.Button
    Friend WithEvents btnApri As System.Windows.Forms.Button
    Friend WithEvents btnEsporta As System.Windows.Forms.Button
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
    Friend WithEvents colSeleziona As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colIDAnagrafica As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTipoContatto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Codice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_DescrizioneNominativo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Cognome As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Nome As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_DataDiNascita As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Piva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_CodiceFiscale As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Indirizzo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Cap As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Città As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Provincia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Nazione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Telefono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Cellulare As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Fax As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Email As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_SitoWeb As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Banca As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_IBAN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Fido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Sconto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_PasswordWeb As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
