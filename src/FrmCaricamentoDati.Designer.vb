Partial Class FrmCaricamentoDati
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCaricamentoDati))
        Me.Thread_SincRicezDatiArticoli = New System.ComponentModel.BackgroundWorker()
        Me.lblInfoCaricamento = New System.Windows.Forms.Label()
        Me.lblRicezArtCompletata = New System.Windows.Forms.Label()
        Me.PrgBar_RicezioneArticoli = New System.Windows.Forms.ProgressBar()
        Me.lblRicezArticoli = New System.Windows.Forms.Label()
        Me.lblINvioArtCompletata = New System.Windows.Forms.Label()
        Me.PrgBar_INvioArticoli = New System.Windows.Forms.ProgressBar()
        Me.lblINvioArticoli = New System.Windows.Forms.Label()
        Me.Thread_SincINvioDatiArticoli = New System.ComponentModel.BackgroundWorker()
        Me.lblInvioListiniCompletata = New System.Windows.Forms.Label()
        Me.PrgBar_INvioListini = New System.Windows.Forms.ProgressBar()
        Me.lblINvioListini = New System.Windows.Forms.Label()
        Me.lblRicezListiniCompletata = New System.Windows.Forms.Label()
        Me.PrgBar_RicezioneListini = New System.Windows.Forms.ProgressBar()
        Me.lblRicezListini = New System.Windows.Forms.Label()
        Me.Thread_SincRicezDatiListini = New System.ComponentModel.BackgroundWorker()
        Me.Thread_SincINvioDatiListini = New System.ComponentModel.BackgroundWorker()
        Me.lblTotRecordArtRic = New System.Windows.Forms.Label()
        Me.lblTotRecordArtInv = New System.Windows.Forms.Label()
        Me.lblTotRecordListiniRic = New System.Windows.Forms.Label()
        Me.lblTotRecordListiniInv = New System.Windows.Forms.Label()
        Me.Thread_SincRicezDatiDocumenti = New System.ComponentModel.BackgroundWorker()
        Me.Thread_SincInvioDatiDocumenti = New System.ComponentModel.BackgroundWorker()
        Me.lblTotRecordInvDocumenti = New System.Windows.Forms.Label()
        Me.lblTotRecordRicDocumenti = New System.Windows.Forms.Label()
        Me.lblInvioDocumentiCompletata = New System.Windows.Forms.Label()
        Me.PrgBar_InvioDocumenti = New System.Windows.Forms.ProgressBar()
        Me.lblInvioDoc = New System.Windows.Forms.Label()
        Me.lblRicezDocumentiCompletata = New System.Windows.Forms.Label()
        Me.PrgBar_RicDocumenti = New System.Windows.Forms.ProgressBar()
        Me.lblRicezDoc = New System.Windows.Forms.Label()
        Me.Thread_SincRicezMovNonFiscali = New System.ComponentModel.BackgroundWorker()
        Me.Thread_SincInvioMovNonFiscali = New System.ComponentModel.BackgroundWorker()
        Me.lblTotRecordInvioMovimNonFiscali = New System.Windows.Forms.Label()
        Me.lblTotRecordRicMovimNonFiscali = New System.Windows.Forms.Label()
        Me.lblInvioMovimNonFiscaliCompletata = New System.Windows.Forms.Label()
        Me.PrgBar_InvioMovimNonFIscali = New System.Windows.Forms.ProgressBar()
        Me.lblInvioMovimNonFiscali = New System.Windows.Forms.Label()
        Me.lblRicezMovimNonFiscaliCompletata = New System.Windows.Forms.Label()
        Me.PrgBar_RicMovimNonFIscali = New System.Windows.Forms.ProgressBar()
        Me.lblRicezMovimNonFiscali = New System.Windows.Forms.Label()
        Me.Thread_AggIDArticoloLocale = New System.ComponentModel.BackgroundWorker()
        Me.lblTotRecordTabSistema = New System.Windows.Forms.Label()
        Me.lblCompletatoTabelleSistema = New System.Windows.Forms.Label()
        Me.PrgBar_TabelleSistema = New System.Windows.Forms.ProgressBar()
        Me.Thread_SincRicezTAbelleSistema = New System.ComponentModel.BackgroundWorker()
        Me.lblTabelleSistema = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.btnCompletato = New System.Windows.Forms.Button()
        Me.lblIndirizzoServizioWeb = New System.Windows.Forms.Label()
        Me.ToolTipSincronizzazione = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Thread_SincRicezDatiArticoli
        '
        Me.Thread_SincRicezDatiArticoli.WorkerReportsProgress = True
        Me.Thread_SincRicezDatiArticoli.WorkerSupportsCancellation = True
        '
        'lblInfoCaricamento
        '
        Me.lblInfoCaricamento.AutoSize = True
        Me.lblInfoCaricamento.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoCaricamento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.lblInfoCaricamento.Location = New System.Drawing.Point(137, 5)
        Me.lblInfoCaricamento.Name = "lblInfoCaricamento"
        Me.lblInfoCaricamento.Size = New System.Drawing.Size(340, 25)
        Me.lblInfoCaricamento.TabIndex = 0
        Me.lblInfoCaricamento.Text = "Sincronizzazione Dati dal servizio web"
        '
        'lblRicezArtCompletata
        '
        Me.lblRicezArtCompletata.AutoSize = True
        Me.lblRicezArtCompletata.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRicezArtCompletata.ForeColor = System.Drawing.Color.Green
        Me.lblRicezArtCompletata.Location = New System.Drawing.Point(449, 114)
        Me.lblRicezArtCompletata.Name = "lblRicezArtCompletata"
        Me.lblRicezArtCompletata.Size = New System.Drawing.Size(76, 15)
        Me.lblRicezArtCompletata.TabIndex = 811
        Me.lblRicezArtCompletata.Text = "Completato!"
        Me.lblRicezArtCompletata.Visible = False
        '
        'PrgBar_RicezioneArticoli
        '
        Me.PrgBar_RicezioneArticoli.ForeColor = System.Drawing.Color.Black
        Me.PrgBar_RicezioneArticoli.Location = New System.Drawing.Point(12, 132)
        Me.PrgBar_RicezioneArticoli.Name = "PrgBar_RicezioneArticoli"
        Me.PrgBar_RicezioneArticoli.Size = New System.Drawing.Size(521, 14)
        Me.PrgBar_RicezioneArticoli.TabIndex = 810
        '
        'lblRicezArticoli
        '
        Me.lblRicezArticoli.AutoSize = True
        Me.lblRicezArticoli.ForeColor = System.Drawing.Color.Black
        Me.lblRicezArticoli.Location = New System.Drawing.Point(9, 116)
        Me.lblRicezArticoli.Name = "lblRicezArticoli"
        Me.lblRicezArticoli.Size = New System.Drawing.Size(217, 13)
        Me.lblRicezArticoli.TabIndex = 809
        Me.lblRicezArticoli.Text = "Sincronizzazione Articoli (Ricezione Dati):"
        '
        'lblINvioArtCompletata
        '
        Me.lblINvioArtCompletata.AutoSize = True
        Me.lblINvioArtCompletata.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblINvioArtCompletata.ForeColor = System.Drawing.Color.Green
        Me.lblINvioArtCompletata.Location = New System.Drawing.Point(449, 149)
        Me.lblINvioArtCompletata.Name = "lblINvioArtCompletata"
        Me.lblINvioArtCompletata.Size = New System.Drawing.Size(76, 15)
        Me.lblINvioArtCompletata.TabIndex = 814
        Me.lblINvioArtCompletata.Text = "Completato!"
        Me.lblINvioArtCompletata.Visible = False
        '
        'PrgBar_INvioArticoli
        '
        Me.PrgBar_INvioArticoli.ForeColor = System.Drawing.Color.Black
        Me.PrgBar_INvioArticoli.Location = New System.Drawing.Point(12, 167)
        Me.PrgBar_INvioArticoli.Name = "PrgBar_INvioArticoli"
        Me.PrgBar_INvioArticoli.Size = New System.Drawing.Size(521, 14)
        Me.PrgBar_INvioArticoli.TabIndex = 813
        '
        'lblINvioArticoli
        '
        Me.lblINvioArticoli.AutoSize = True
        Me.lblINvioArticoli.ForeColor = System.Drawing.Color.Black
        Me.lblINvioArticoli.Location = New System.Drawing.Point(9, 151)
        Me.lblINvioArticoli.Name = "lblINvioArticoli"
        Me.lblINvioArticoli.Size = New System.Drawing.Size(193, 13)
        Me.lblINvioArticoli.TabIndex = 812
        Me.lblINvioArticoli.Text = "Sincronizzazione Articoli (Invio Dati):"
        '
        'Thread_SincINvioDatiArticoli
        '
        Me.Thread_SincINvioDatiArticoli.WorkerReportsProgress = True
        Me.Thread_SincINvioDatiArticoli.WorkerSupportsCancellation = True
        '
        'lblInvioListiniCompletata
        '
        Me.lblInvioListiniCompletata.AutoSize = True
        Me.lblInvioListiniCompletata.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvioListiniCompletata.ForeColor = System.Drawing.Color.Green
        Me.lblInvioListiniCompletata.Location = New System.Drawing.Point(449, 235)
        Me.lblInvioListiniCompletata.Name = "lblInvioListiniCompletata"
        Me.lblInvioListiniCompletata.Size = New System.Drawing.Size(76, 15)
        Me.lblInvioListiniCompletata.TabIndex = 820
        Me.lblInvioListiniCompletata.Text = "Completato!"
        Me.lblInvioListiniCompletata.Visible = False
        '
        'PrgBar_INvioListini
        '
        Me.PrgBar_INvioListini.ForeColor = System.Drawing.Color.Black
        Me.PrgBar_INvioListini.Location = New System.Drawing.Point(12, 253)
        Me.PrgBar_INvioListini.Name = "PrgBar_INvioListini"
        Me.PrgBar_INvioListini.Size = New System.Drawing.Size(521, 14)
        Me.PrgBar_INvioListini.TabIndex = 819
        '
        'lblINvioListini
        '
        Me.lblINvioListini.AutoSize = True
        Me.lblINvioListini.ForeColor = System.Drawing.Color.Black
        Me.lblINvioListini.Location = New System.Drawing.Point(9, 237)
        Me.lblINvioListini.Name = "lblINvioListini"
        Me.lblINvioListini.Size = New System.Drawing.Size(187, 13)
        Me.lblINvioListini.TabIndex = 818
        Me.lblINvioListini.Text = "Sincronizzazione Listini (Invio Dati):"
        '
        'lblRicezListiniCompletata
        '
        Me.lblRicezListiniCompletata.AutoSize = True
        Me.lblRicezListiniCompletata.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRicezListiniCompletata.ForeColor = System.Drawing.Color.Green
        Me.lblRicezListiniCompletata.Location = New System.Drawing.Point(449, 199)
        Me.lblRicezListiniCompletata.Name = "lblRicezListiniCompletata"
        Me.lblRicezListiniCompletata.Size = New System.Drawing.Size(76, 15)
        Me.lblRicezListiniCompletata.TabIndex = 817
        Me.lblRicezListiniCompletata.Text = "Completato!"
        Me.lblRicezListiniCompletata.Visible = False
        '
        'PrgBar_RicezioneListini
        '
        Me.PrgBar_RicezioneListini.ForeColor = System.Drawing.Color.Black
        Me.PrgBar_RicezioneListini.Location = New System.Drawing.Point(12, 217)
        Me.PrgBar_RicezioneListini.Name = "PrgBar_RicezioneListini"
        Me.PrgBar_RicezioneListini.Size = New System.Drawing.Size(521, 14)
        Me.PrgBar_RicezioneListini.TabIndex = 816
        '
        'lblRicezListini
        '
        Me.lblRicezListini.AutoSize = True
        Me.lblRicezListini.ForeColor = System.Drawing.Color.Black
        Me.lblRicezListini.Location = New System.Drawing.Point(9, 201)
        Me.lblRicezListini.Name = "lblRicezListini"
        Me.lblRicezListini.Size = New System.Drawing.Size(211, 13)
        Me.lblRicezListini.TabIndex = 815
        Me.lblRicezListini.Text = "Sincronizzazione Listini (Ricezione Dati):"
        '
        'Thread_SincRicezDatiListini
        '
        Me.Thread_SincRicezDatiListini.WorkerReportsProgress = True
        Me.Thread_SincRicezDatiListini.WorkerSupportsCancellation = True
        '
        'Thread_SincINvioDatiListini
        '
        Me.Thread_SincINvioDatiListini.WorkerReportsProgress = True
        Me.Thread_SincINvioDatiListini.WorkerSupportsCancellation = True
        '
        'lblTotRecordArtRic
        '
        Me.lblTotRecordArtRic.AutoSize = True
        Me.lblTotRecordArtRic.ForeColor = System.Drawing.Color.Black
        Me.lblTotRecordArtRic.Location = New System.Drawing.Point(534, 132)
        Me.lblTotRecordArtRic.Name = "lblTotRecordArtRic"
        Me.lblTotRecordArtRic.Size = New System.Drawing.Size(58, 13)
        Me.lblTotRecordArtRic.TabIndex = 827
        Me.lblTotRecordArtRic.Text = "N°Record:"
        '
        'lblTotRecordArtInv
        '
        Me.lblTotRecordArtInv.AutoSize = True
        Me.lblTotRecordArtInv.ForeColor = System.Drawing.Color.Black
        Me.lblTotRecordArtInv.Location = New System.Drawing.Point(534, 168)
        Me.lblTotRecordArtInv.Name = "lblTotRecordArtInv"
        Me.lblTotRecordArtInv.Size = New System.Drawing.Size(58, 13)
        Me.lblTotRecordArtInv.TabIndex = 828
        Me.lblTotRecordArtInv.Text = "N°Record:"
        '
        'lblTotRecordListiniRic
        '
        Me.lblTotRecordListiniRic.AutoSize = True
        Me.lblTotRecordListiniRic.ForeColor = System.Drawing.Color.Black
        Me.lblTotRecordListiniRic.Location = New System.Drawing.Point(534, 218)
        Me.lblTotRecordListiniRic.Name = "lblTotRecordListiniRic"
        Me.lblTotRecordListiniRic.Size = New System.Drawing.Size(58, 13)
        Me.lblTotRecordListiniRic.TabIndex = 829
        Me.lblTotRecordListiniRic.Text = "N°Record:"
        '
        'lblTotRecordListiniInv
        '
        Me.lblTotRecordListiniInv.AutoSize = True
        Me.lblTotRecordListiniInv.ForeColor = System.Drawing.Color.Black
        Me.lblTotRecordListiniInv.Location = New System.Drawing.Point(534, 253)
        Me.lblTotRecordListiniInv.Name = "lblTotRecordListiniInv"
        Me.lblTotRecordListiniInv.Size = New System.Drawing.Size(58, 13)
        Me.lblTotRecordListiniInv.TabIndex = 830
        Me.lblTotRecordListiniInv.Text = "N°Record:"
        '
        'Thread_SincRicezDatiDocumenti
        '
        Me.Thread_SincRicezDatiDocumenti.WorkerReportsProgress = True
        Me.Thread_SincRicezDatiDocumenti.WorkerSupportsCancellation = True
        '
        'Thread_SincInvioDatiDocumenti
        '
        Me.Thread_SincInvioDatiDocumenti.WorkerReportsProgress = True
        Me.Thread_SincInvioDatiDocumenti.WorkerSupportsCancellation = True
        '
        'lblTotRecordInvDocumenti
        '
        Me.lblTotRecordInvDocumenti.AutoSize = True
        Me.lblTotRecordInvDocumenti.ForeColor = System.Drawing.Color.Black
        Me.lblTotRecordInvDocumenti.Location = New System.Drawing.Point(534, 351)
        Me.lblTotRecordInvDocumenti.Name = "lblTotRecordInvDocumenti"
        Me.lblTotRecordInvDocumenti.Size = New System.Drawing.Size(58, 13)
        Me.lblTotRecordInvDocumenti.TabIndex = 840
        Me.lblTotRecordInvDocumenti.Text = "N°Record:"
        '
        'lblTotRecordRicDocumenti
        '
        Me.lblTotRecordRicDocumenti.AutoSize = True
        Me.lblTotRecordRicDocumenti.ForeColor = System.Drawing.Color.Black
        Me.lblTotRecordRicDocumenti.Location = New System.Drawing.Point(534, 315)
        Me.lblTotRecordRicDocumenti.Name = "lblTotRecordRicDocumenti"
        Me.lblTotRecordRicDocumenti.Size = New System.Drawing.Size(58, 13)
        Me.lblTotRecordRicDocumenti.TabIndex = 839
        Me.lblTotRecordRicDocumenti.Text = "N°Record:"
        '
        'lblInvioDocumentiCompletata
        '
        Me.lblInvioDocumentiCompletata.AutoSize = True
        Me.lblInvioDocumentiCompletata.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvioDocumentiCompletata.ForeColor = System.Drawing.Color.Green
        Me.lblInvioDocumentiCompletata.Location = New System.Drawing.Point(449, 332)
        Me.lblInvioDocumentiCompletata.Name = "lblInvioDocumentiCompletata"
        Me.lblInvioDocumentiCompletata.Size = New System.Drawing.Size(76, 15)
        Me.lblInvioDocumentiCompletata.TabIndex = 838
        Me.lblInvioDocumentiCompletata.Text = "Completato!"
        Me.lblInvioDocumentiCompletata.Visible = False
        '
        'PrgBar_InvioDocumenti
        '
        Me.PrgBar_InvioDocumenti.ForeColor = System.Drawing.Color.Black
        Me.PrgBar_InvioDocumenti.Location = New System.Drawing.Point(12, 350)
        Me.PrgBar_InvioDocumenti.Name = "PrgBar_InvioDocumenti"
        Me.PrgBar_InvioDocumenti.Size = New System.Drawing.Size(521, 14)
        Me.PrgBar_InvioDocumenti.TabIndex = 837
        '
        'lblInvioDoc
        '
        Me.lblInvioDoc.AutoSize = True
        Me.lblInvioDoc.ForeColor = System.Drawing.Color.Black
        Me.lblInvioDoc.Location = New System.Drawing.Point(9, 334)
        Me.lblInvioDoc.Name = "lblInvioDoc"
        Me.lblInvioDoc.Size = New System.Drawing.Size(213, 13)
        Me.lblInvioDoc.TabIndex = 836
        Me.lblInvioDoc.Text = "Sincronizzazione Documenti (Invio Dati):"
        '
        'lblRicezDocumentiCompletata
        '
        Me.lblRicezDocumentiCompletata.AutoSize = True
        Me.lblRicezDocumentiCompletata.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRicezDocumentiCompletata.ForeColor = System.Drawing.Color.Green
        Me.lblRicezDocumentiCompletata.Location = New System.Drawing.Point(449, 297)
        Me.lblRicezDocumentiCompletata.Name = "lblRicezDocumentiCompletata"
        Me.lblRicezDocumentiCompletata.Size = New System.Drawing.Size(76, 15)
        Me.lblRicezDocumentiCompletata.TabIndex = 835
        Me.lblRicezDocumentiCompletata.Text = "Completato!"
        Me.lblRicezDocumentiCompletata.Visible = False
        '
        'PrgBar_RicDocumenti
        '
        Me.PrgBar_RicDocumenti.ForeColor = System.Drawing.Color.Black
        Me.PrgBar_RicDocumenti.Location = New System.Drawing.Point(12, 315)
        Me.PrgBar_RicDocumenti.Name = "PrgBar_RicDocumenti"
        Me.PrgBar_RicDocumenti.Size = New System.Drawing.Size(521, 14)
        Me.PrgBar_RicDocumenti.TabIndex = 834
        '
        'lblRicezDoc
        '
        Me.lblRicezDoc.AutoSize = True
        Me.lblRicezDoc.ForeColor = System.Drawing.Color.Black
        Me.lblRicezDoc.Location = New System.Drawing.Point(9, 299)
        Me.lblRicezDoc.Name = "lblRicezDoc"
        Me.lblRicezDoc.Size = New System.Drawing.Size(237, 13)
        Me.lblRicezDoc.TabIndex = 833
        Me.lblRicezDoc.Text = "Sincronizzazione Documenti (Ricezione Dati):"
        '
        'Thread_SincRicezMovNonFiscali
        '
        Me.Thread_SincRicezMovNonFiscali.WorkerReportsProgress = True
        Me.Thread_SincRicezMovNonFiscali.WorkerSupportsCancellation = True
        '
        'Thread_SincInvioMovNonFiscali
        '
        Me.Thread_SincInvioMovNonFiscali.WorkerReportsProgress = True
        Me.Thread_SincInvioMovNonFiscali.WorkerSupportsCancellation = True
        '
        'lblTotRecordInvioMovimNonFiscali
        '
        Me.lblTotRecordInvioMovimNonFiscali.AutoSize = True
        Me.lblTotRecordInvioMovimNonFiscali.ForeColor = System.Drawing.Color.Black
        Me.lblTotRecordInvioMovimNonFiscali.Location = New System.Drawing.Point(534, 447)
        Me.lblTotRecordInvioMovimNonFiscali.Name = "lblTotRecordInvioMovimNonFiscali"
        Me.lblTotRecordInvioMovimNonFiscali.Size = New System.Drawing.Size(58, 13)
        Me.lblTotRecordInvioMovimNonFiscali.TabIndex = 848
        Me.lblTotRecordInvioMovimNonFiscali.Text = "N°Record:"
        '
        'lblTotRecordRicMovimNonFiscali
        '
        Me.lblTotRecordRicMovimNonFiscali.AutoSize = True
        Me.lblTotRecordRicMovimNonFiscali.ForeColor = System.Drawing.Color.Black
        Me.lblTotRecordRicMovimNonFiscali.Location = New System.Drawing.Point(534, 411)
        Me.lblTotRecordRicMovimNonFiscali.Name = "lblTotRecordRicMovimNonFiscali"
        Me.lblTotRecordRicMovimNonFiscali.Size = New System.Drawing.Size(58, 13)
        Me.lblTotRecordRicMovimNonFiscali.TabIndex = 847
        Me.lblTotRecordRicMovimNonFiscali.Text = "N°Record:"
        '
        'lblInvioMovimNonFiscaliCompletata
        '
        Me.lblInvioMovimNonFiscaliCompletata.AutoSize = True
        Me.lblInvioMovimNonFiscaliCompletata.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvioMovimNonFiscaliCompletata.ForeColor = System.Drawing.Color.Green
        Me.lblInvioMovimNonFiscaliCompletata.Location = New System.Drawing.Point(449, 428)
        Me.lblInvioMovimNonFiscaliCompletata.Name = "lblInvioMovimNonFiscaliCompletata"
        Me.lblInvioMovimNonFiscaliCompletata.Size = New System.Drawing.Size(76, 15)
        Me.lblInvioMovimNonFiscaliCompletata.TabIndex = 846
        Me.lblInvioMovimNonFiscaliCompletata.Text = "Completato!"
        Me.lblInvioMovimNonFiscaliCompletata.Visible = False
        '
        'PrgBar_InvioMovimNonFIscali
        '
        Me.PrgBar_InvioMovimNonFIscali.ForeColor = System.Drawing.Color.Black
        Me.PrgBar_InvioMovimNonFIscali.Location = New System.Drawing.Point(12, 446)
        Me.PrgBar_InvioMovimNonFIscali.Name = "PrgBar_InvioMovimNonFIscali"
        Me.PrgBar_InvioMovimNonFIscali.Size = New System.Drawing.Size(521, 14)
        Me.PrgBar_InvioMovimNonFIscali.TabIndex = 845
        '
        'lblInvioMovimNonFiscali
        '
        Me.lblInvioMovimNonFiscali.AutoSize = True
        Me.lblInvioMovimNonFiscali.ForeColor = System.Drawing.Color.Black
        Me.lblInvioMovimNonFiscali.Location = New System.Drawing.Point(9, 430)
        Me.lblInvioMovimNonFiscali.Name = "lblInvioMovimNonFiscali"
        Me.lblInvioMovimNonFiscali.Size = New System.Drawing.Size(250, 13)
        Me.lblInvioMovimNonFiscali.TabIndex = 844
        Me.lblInvioMovimNonFiscali.Text = "Sincronizzazione Movim. non fiscali (Invio Dati):"
        '
        'lblRicezMovimNonFiscaliCompletata
        '
        Me.lblRicezMovimNonFiscaliCompletata.AutoSize = True
        Me.lblRicezMovimNonFiscaliCompletata.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRicezMovimNonFiscaliCompletata.ForeColor = System.Drawing.Color.Green
        Me.lblRicezMovimNonFiscaliCompletata.Location = New System.Drawing.Point(449, 393)
        Me.lblRicezMovimNonFiscaliCompletata.Name = "lblRicezMovimNonFiscaliCompletata"
        Me.lblRicezMovimNonFiscaliCompletata.Size = New System.Drawing.Size(76, 15)
        Me.lblRicezMovimNonFiscaliCompletata.TabIndex = 843
        Me.lblRicezMovimNonFiscaliCompletata.Text = "Completato!"
        Me.lblRicezMovimNonFiscaliCompletata.Visible = False
        '
        'PrgBar_RicMovimNonFIscali
        '
        Me.PrgBar_RicMovimNonFIscali.ForeColor = System.Drawing.Color.Black
        Me.PrgBar_RicMovimNonFIscali.Location = New System.Drawing.Point(12, 411)
        Me.PrgBar_RicMovimNonFIscali.Name = "PrgBar_RicMovimNonFIscali"
        Me.PrgBar_RicMovimNonFIscali.Size = New System.Drawing.Size(521, 14)
        Me.PrgBar_RicMovimNonFIscali.TabIndex = 842
        '
        'lblRicezMovimNonFiscali
        '
        Me.lblRicezMovimNonFiscali.AutoSize = True
        Me.lblRicezMovimNonFiscali.ForeColor = System.Drawing.Color.Black
        Me.lblRicezMovimNonFiscali.Location = New System.Drawing.Point(9, 395)
        Me.lblRicezMovimNonFiscali.Name = "lblRicezMovimNonFiscali"
        Me.lblRicezMovimNonFiscali.Size = New System.Drawing.Size(274, 13)
        Me.lblRicezMovimNonFiscali.TabIndex = 841
        Me.lblRicezMovimNonFiscali.Text = "Sincronizzazione Movim. non fiscali (Ricezione Dati):"
        '
        'Thread_AggIDArticoloLocale
        '
        Me.Thread_AggIDArticoloLocale.WorkerReportsProgress = True
        Me.Thread_AggIDArticoloLocale.WorkerSupportsCancellation = True
        '
        'lblTotRecordTabSistema
        '
        Me.lblTotRecordTabSistema.AutoSize = True
        Me.lblTotRecordTabSistema.ForeColor = System.Drawing.Color.Black
        Me.lblTotRecordTabSistema.Location = New System.Drawing.Point(534, 82)
        Me.lblTotRecordTabSistema.Name = "lblTotRecordTabSistema"
        Me.lblTotRecordTabSistema.Size = New System.Drawing.Size(39, 13)
        Me.lblTotRecordTabSistema.TabIndex = 852
        Me.lblTotRecordTabSistema.Text = "N°Tab:"
        '
        'lblCompletatoTabelleSistema
        '
        Me.lblCompletatoTabelleSistema.AutoSize = True
        Me.lblCompletatoTabelleSistema.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompletatoTabelleSistema.ForeColor = System.Drawing.Color.Green
        Me.lblCompletatoTabelleSistema.Location = New System.Drawing.Point(449, 64)
        Me.lblCompletatoTabelleSistema.Name = "lblCompletatoTabelleSistema"
        Me.lblCompletatoTabelleSistema.Size = New System.Drawing.Size(76, 15)
        Me.lblCompletatoTabelleSistema.TabIndex = 851
        Me.lblCompletatoTabelleSistema.Text = "Completato!"
        Me.lblCompletatoTabelleSistema.Visible = False
        '
        'PrgBar_TabelleSistema
        '
        Me.PrgBar_TabelleSistema.ForeColor = System.Drawing.Color.Black
        Me.PrgBar_TabelleSistema.Location = New System.Drawing.Point(12, 82)
        Me.PrgBar_TabelleSistema.Name = "PrgBar_TabelleSistema"
        Me.PrgBar_TabelleSistema.Size = New System.Drawing.Size(521, 14)
        Me.PrgBar_TabelleSistema.TabIndex = 850
        '
        'Thread_SincRicezTAbelleSistema
        '
        Me.Thread_SincRicezTAbelleSistema.WorkerReportsProgress = True
        Me.Thread_SincRicezTAbelleSistema.WorkerSupportsCancellation = True
        '
        'lblTabelleSistema
        '
        Me.lblTabelleSistema.AutoSize = True
        Me.lblTabelleSistema.ForeColor = System.Drawing.Color.Black
        Me.lblTabelleSistema.Location = New System.Drawing.Point(9, 66)
        Me.lblTabelleSistema.Name = "lblTabelleSistema"
        Me.lblTabelleSistema.Size = New System.Drawing.Size(219, 13)
        Me.lblTabelleSistema.TabIndex = 849
        Me.lblTabelleSistema.Text = "Sincronizzazione Tabella  (Ricezione Dati):"
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Panel4.Controls.Add(Me.lblIndirizzoServizioWeb)
        Me.Panel4.Controls.Add(Me.btnCompletato)
        Me.Panel4.Location = New System.Drawing.Point(6, 488)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(629, 44)
        Me.Panel4.TabIndex = 853
        '
        'btnCompletato
        '
        Me.btnCompletato.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCompletato.BackColor = System.Drawing.Color.GhostWhite
        Me.btnCompletato.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCompletato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCompletato.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCompletato.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCompletato.ForeColor = System.Drawing.Color.Black
        Me.btnCompletato.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCompletato.Location = New System.Drawing.Point(502, 2)
        Me.btnCompletato.Name = "btnCompletato"
        Me.btnCompletato.Size = New System.Drawing.Size(121, 40)
        Me.btnCompletato.TabIndex = 472
        Me.btnCompletato.Text = "Chiudi"
        Me.btnCompletato.UseVisualStyleBackColor = False
        Me.btnCompletato.Visible = False
        '
        'lblIndirizzoServizioWeb
        '
        Me.lblIndirizzoServizioWeb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblIndirizzoServizioWeb.AutoEllipsis = True
        Me.lblIndirizzoServizioWeb.BackColor = System.Drawing.Color.Transparent
        Me.lblIndirizzoServizioWeb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblIndirizzoServizioWeb.ForeColor = System.Drawing.Color.White
        Me.lblIndirizzoServizioWeb.Location = New System.Drawing.Point(19, 13)
        Me.lblIndirizzoServizioWeb.Name = "lblIndirizzoServizioWeb"
        Me.lblIndirizzoServizioWeb.Size = New System.Drawing.Size(436, 18)
        Me.lblIndirizzoServizioWeb.TabIndex = 473
        Me.lblIndirizzoServizioWeb.Text = "Servizio Web:"
        Me.lblIndirizzoServizioWeb.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmCaricamentoDati
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(641, 538)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.lblTotRecordTabSistema)
        Me.Controls.Add(Me.lblCompletatoTabelleSistema)
        Me.Controls.Add(Me.PrgBar_TabelleSistema)
        Me.Controls.Add(Me.lblTabelleSistema)
        Me.Controls.Add(Me.lblTotRecordInvioMovimNonFiscali)
        Me.Controls.Add(Me.lblTotRecordRicMovimNonFiscali)
        Me.Controls.Add(Me.lblInvioMovimNonFiscaliCompletata)
        Me.Controls.Add(Me.PrgBar_InvioMovimNonFIscali)
        Me.Controls.Add(Me.lblInvioMovimNonFiscali)
        Me.Controls.Add(Me.lblRicezMovimNonFiscaliCompletata)
        Me.Controls.Add(Me.PrgBar_RicMovimNonFIscali)
        Me.Controls.Add(Me.lblRicezMovimNonFiscali)
        Me.Controls.Add(Me.lblTotRecordInvDocumenti)
        Me.Controls.Add(Me.lblTotRecordRicDocumenti)
        Me.Controls.Add(Me.lblInvioDocumentiCompletata)
        Me.Controls.Add(Me.PrgBar_InvioDocumenti)
        Me.Controls.Add(Me.lblInvioDoc)
        Me.Controls.Add(Me.lblRicezDocumentiCompletata)
        Me.Controls.Add(Me.PrgBar_RicDocumenti)
        Me.Controls.Add(Me.lblRicezDoc)
        Me.Controls.Add(Me.lblTotRecordListiniInv)
        Me.Controls.Add(Me.lblTotRecordListiniRic)
        Me.Controls.Add(Me.lblTotRecordArtInv)
        Me.Controls.Add(Me.lblTotRecordArtRic)
        Me.Controls.Add(Me.lblInvioListiniCompletata)
        Me.Controls.Add(Me.PrgBar_INvioListini)
        Me.Controls.Add(Me.lblINvioListini)
        Me.Controls.Add(Me.lblRicezListiniCompletata)
        Me.Controls.Add(Me.PrgBar_RicezioneListini)
        Me.Controls.Add(Me.lblRicezListini)
        Me.Controls.Add(Me.lblINvioArtCompletata)
        Me.Controls.Add(Me.PrgBar_INvioArticoli)
        Me.Controls.Add(Me.lblINvioArticoli)
        Me.Controls.Add(Me.lblRicezArtCompletata)
        Me.Controls.Add(Me.PrgBar_RicezioneArticoli)
        Me.Controls.Add(Me.lblRicezArticoli)
        Me.Controls.Add(Me.lblInfoCaricamento)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmCaricamentoDati"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Caricamento Dati"
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
