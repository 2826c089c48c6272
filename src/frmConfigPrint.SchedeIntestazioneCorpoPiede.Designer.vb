Partial Class frmConfigPrint
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.txtColCodArt = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDescrizione = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtQTa = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtUM = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCOdIva = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtImporto = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtSconto = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtPrezzo = New System.Windows.Forms.TextBox()
        Me.lblValoriPredef = New System.Windows.Forms.LinkLabel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtNumRIghePerPAgina = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnMenoX = New System.Windows.Forms.Button()
        Me.btnAddX = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtAggSottraiXPos = New System.Windows.Forms.TextBox()
        Me.txtXLineaVerticaleDx = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtYDettagli = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.chkVisIntestazioniColonne = New System.Windows.Forms.CheckBox()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.chkVisBordoEticCodFisc = New System.Windows.Forms.CheckBox()
        Me.chkVisEticCodFisc = New System.Windows.Forms.CheckBox()
        Me.txtWidthEticCodFisc = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.txtHeightEticCodFisc = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.txtYEticCodFisc = New System.Windows.Forms.TextBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.txtXEticCodFisc = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.chkVisBordoEticNPagina = New System.Windows.Forms.CheckBox()
        Me.chkVisEticNPagina = New System.Windows.Forms.CheckBox()
        Me.txtWidthEticNPagina = New System.Windows.Forms.TextBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.txtHeightEticNPagina = New System.Windows.Forms.TextBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.txtYEticNPagina = New System.Windows.Forms.TextBox()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.txtXEticNPagina = New System.Windows.Forms.TextBox()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.chkVisBordoEticDescrPag = New System.Windows.Forms.CheckBox()
        Me.chkVisEticDescrPag = New System.Windows.Forms.CheckBox()
        Me.txtWidthEticDescrPag = New System.Windows.Forms.TextBox()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.txtHeightEticDescrPag = New System.Windows.Forms.TextBox()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.txtYEticDescrPag = New System.Windows.Forms.TextBox()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.txtXEticDescrPag = New System.Windows.Forms.TextBox()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.chkVisBordoEticBanca = New System.Windows.Forms.CheckBox()
        Me.chkVisEticBanca = New System.Windows.Forms.CheckBox()
        Me.txtWidthEticBanca = New System.Windows.Forms.TextBox()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.txtHeightEticBanca = New System.Windows.Forms.TextBox()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.txtYEticBanca = New System.Windows.Forms.TextBox()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.txtXEticBanca = New System.Windows.Forms.TextBox()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.chkLogoVisibile = New System.Windows.Forms.CheckBox()
        Me.txtWidthLogo = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtHeightLogo = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtYLogo = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtXLogo = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.chkVisBordoEticDest = New System.Windows.Forms.CheckBox()
        Me.chkEticDestTopVisibile = New System.Windows.Forms.CheckBox()
        Me.txtWidthTopDestinazione = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtHeightTopDestinazione = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtYTopDestinazione = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtXTopDestinazione = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.chkVisBordoEticTipoDoc = New System.Windows.Forms.CheckBox()
        Me.chkVisEticTipoDoc = New System.Windows.Forms.CheckBox()
        Me.txtWidthEticTipoDoc = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtHeightEticTipoDoc = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtYEticTipoDoc = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtXEticTipoDoc = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.chkVisBordoEticNumDoc = New System.Windows.Forms.CheckBox()
        Me.chkVisEticNumDoc = New System.Windows.Forms.CheckBox()
        Me.txtWidthEticNumDoc = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.txtHeightEticNumDoc = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.txtYEticNumDoc = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.txtXEticNumDoc = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.chkVisBordoEticDataDoc = New System.Windows.Forms.CheckBox()
        Me.chkVisEticDataDoc = New System.Windows.Forms.CheckBox()
        Me.txtWidthEticDataDoc = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.txtHeightEticDataDoc = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.txtYEticDataDoc = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.txtXEticDataDoc = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.chkVisBordoEticPiva = New System.Windows.Forms.CheckBox()
        Me.chkVisEticPiva = New System.Windows.Forms.CheckBox()
        Me.txtWidthEticPiva = New System.Windows.Forms.TextBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.txtHeightEticPiva = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.txtYEticPiva = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.txtXEticPiva = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.chkVisBordoEticCodCliente = New System.Windows.Forms.CheckBox()
        Me.chkVisEticCodCliente = New System.Windows.Forms.CheckBox()
        Me.txtWidthEticCodCliente = New System.Windows.Forms.TextBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.txtHeightEticCodCliente = New System.Windows.Forms.TextBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.txtYEticCodCliente = New System.Windows.Forms.TextBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.txtXEticCodCliente = New System.Windows.Forms.TextBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.chkVisBordoRigheColonne = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmbElencoFont = New System.Windows.Forms.ComboBox()
        Me.opzCorsivo = New System.Windows.Forms.RadioButton()
        Me.cmbDimFont = New System.Windows.Forms.ComboBox()
        Me.opzNormale = New System.Windows.Forms.RadioButton()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.opzGrassetto = New System.Windows.Forms.RadioButton()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.chkVisBordoTotDoc = New System.Windows.Forms.CheckBox()
        Me.chkEticTotDocVisibile = New System.Windows.Forms.CheckBox()
        Me.txtWidthEticTotDoc = New System.Windows.Forms.TextBox()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.txtHeightEticTotDoc = New System.Windows.Forms.TextBox()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.txtYEticTotDoc = New System.Windows.Forms.TextBox()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.txtXEticTotDoc = New System.Windows.Forms.TextBox()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.chkVisBordoTotImponibile = New System.Windows.Forms.CheckBox()
        Me.chkEticTotImponibileVisibile = New System.Windows.Forms.CheckBox()
        Me.txtWidthEticTotImponibile = New System.Windows.Forms.TextBox()
        Me.Label139 = New System.Windows.Forms.Label()
        Me.Label140 = New System.Windows.Forms.Label()
        Me.txtHeightEticTotImponibile = New System.Windows.Forms.TextBox()
        Me.Label141 = New System.Windows.Forms.Label()
        Me.Label142 = New System.Windows.Forms.Label()
        Me.txtYEticTotImponibile = New System.Windows.Forms.TextBox()
        Me.Label143 = New System.Windows.Forms.Label()
        Me.Label144 = New System.Windows.Forms.Label()
        Me.txtXEticTotImponibile = New System.Windows.Forms.TextBox()
        Me.Label145 = New System.Windows.Forms.Label()
        Me.Label146 = New System.Windows.Forms.Label()
        Me.Label147 = New System.Windows.Forms.Label()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.chkVisBordoTotImposta = New System.Windows.Forms.CheckBox()
        Me.chkEticTotImpostaVisibile = New System.Windows.Forms.CheckBox()
        Me.txtWidthEticTotImposta = New System.Windows.Forms.TextBox()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.txtHeightEticTotImposta = New System.Windows.Forms.TextBox()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.txtYEticTotImposta = New System.Windows.Forms.TextBox()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.txtXEticTotImposta = New System.Windows.Forms.TextBox()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.Label137 = New System.Windows.Forms.Label()
        Me.Label138 = New System.Windows.Forms.Label()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.chkVisBordoNettoMerce = New System.Windows.Forms.CheckBox()
        Me.chkEticNettoMerceVisibile = New System.Windows.Forms.CheckBox()
        Me.txtWidthEticNettoMerce = New System.Windows.Forms.TextBox()
        Me.Label166 = New System.Windows.Forms.Label()
        Me.Label167 = New System.Windows.Forms.Label()
        Me.txtHeightEticNettoMerce = New System.Windows.Forms.TextBox()
        Me.Label168 = New System.Windows.Forms.Label()
        Me.Label169 = New System.Windows.Forms.Label()
        Me.txtYEticNettoMerce = New System.Windows.Forms.TextBox()
        Me.Label170 = New System.Windows.Forms.Label()
        Me.Label171 = New System.Windows.Forms.Label()
        Me.txtXEticNettoMerce = New System.Windows.Forms.TextBox()
        Me.Label172 = New System.Windows.Forms.Label()
        Me.Label173 = New System.Windows.Forms.Label()
        Me.Label174 = New System.Windows.Forms.Label()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.chkVisBordoTotSconto = New System.Windows.Forms.CheckBox()
        Me.chkEticTotScontoVisibile = New System.Windows.Forms.CheckBox()
        Me.txtWidthEticTotSconto = New System.Windows.Forms.TextBox()
        Me.Label157 = New System.Windows.Forms.Label()
        Me.Label158 = New System.Windows.Forms.Label()
        Me.txtHeightEticTotSconto = New System.Windows.Forms.TextBox()
        Me.Label159 = New System.Windows.Forms.Label()
        Me.Label160 = New System.Windows.Forms.Label()
        Me.txtYEticTotSconto = New System.Windows.Forms.TextBox()
        Me.Label161 = New System.Windows.Forms.Label()
        Me.Label162 = New System.Windows.Forms.Label()
        Me.txtXEticTotSconto = New System.Windows.Forms.TextBox()
        Me.Label163 = New System.Windows.Forms.Label()
        Me.Label164 = New System.Windows.Forms.Label()
        Me.Label165 = New System.Windows.Forms.Label()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.chkVisBordoTotMerce = New System.Windows.Forms.CheckBox()
        Me.chkEticTotMerceVisibile = New System.Windows.Forms.CheckBox()
        Me.txtWidthEticTotMerce = New System.Windows.Forms.TextBox()
        Me.Label148 = New System.Windows.Forms.Label()
        Me.Label149 = New System.Windows.Forms.Label()
        Me.txtHeightEticTotMerce = New System.Windows.Forms.TextBox()
        Me.Label150 = New System.Windows.Forms.Label()
        Me.Label151 = New System.Windows.Forms.Label()
        Me.txtYEticTotMerce = New System.Windows.Forms.TextBox()
        Me.Label152 = New System.Windows.Forms.Label()
        Me.Label153 = New System.Windows.Forms.Label()
        Me.txtXEticTotMerce = New System.Windows.Forms.TextBox()
        Me.Label154 = New System.Windows.Forms.Label()
        Me.Label155 = New System.Windows.Forms.Label()
        Me.Label156 = New System.Windows.Forms.Label()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.chkVisBordoNote = New System.Windows.Forms.CheckBox()
        Me.chkEticNoteVisibile = New System.Windows.Forms.CheckBox()
        Me.txtWidthEticNote = New System.Windows.Forms.TextBox()
        Me.Label175 = New System.Windows.Forms.Label()
        Me.Label176 = New System.Windows.Forms.Label()
        Me.txtHeightEticNote = New System.Windows.Forms.TextBox()
        Me.Label177 = New System.Windows.Forms.Label()
        Me.Label178 = New System.Windows.Forms.Label()
        Me.txtYEticNote = New System.Windows.Forms.TextBox()
        Me.Label179 = New System.Windows.Forms.Label()
        Me.Label180 = New System.Windows.Forms.Label()
        Me.txtXEticNote = New System.Windows.Forms.TextBox()
        Me.Label181 = New System.Windows.Forms.Label()
        Me.Label182 = New System.Windows.Forms.Label()
        Me.Label183 = New System.Windows.Forms.Label()
        Me.Panel21 = New System.Windows.Forms.Panel()
        Me.txtYDettagliFinale = New System.Windows.Forms.TextBox()
        Me.Label184 = New System.Windows.Forms.Label()
        Me.Label185 = New System.Windows.Forms.Label()
        Me.Label186 = New System.Windows.Forms.Label()
        Me.Panel23 = New System.Windows.Forms.Panel()
        Me.chkVisBordoCodIvaRiep = New System.Windows.Forms.CheckBox()
        Me.chkEticCodIvaRiepVisibile = New System.Windows.Forms.CheckBox()
        Me.txtWidthEticCodIvaRiep = New System.Windows.Forms.TextBox()
        Me.Label196 = New System.Windows.Forms.Label()
        Me.Label197 = New System.Windows.Forms.Label()
        Me.txtHeightEticCodIvaRiep = New System.Windows.Forms.TextBox()
        Me.Label198 = New System.Windows.Forms.Label()
        Me.Label199 = New System.Windows.Forms.Label()
        Me.txtYEticCodIvaRiep = New System.Windows.Forms.TextBox()
        Me.Label200 = New System.Windows.Forms.Label()
        Me.Label201 = New System.Windows.Forms.Label()
        Me.txtXEticCodIvaRiep = New System.Windows.Forms.TextBox()
        Me.Label202 = New System.Windows.Forms.Label()
        Me.Label203 = New System.Windows.Forms.Label()
        Me.Label204 = New System.Windows.Forms.Label()
        Me.Panel25 = New System.Windows.Forms.Panel()
        Me.chkVisBordoImpostaIvaRiep = New System.Windows.Forms.CheckBox()
        Me.chkImpostaIvaRiepVisibile = New System.Windows.Forms.CheckBox()
        Me.txtWidthImpostaIvaRiep = New System.Windows.Forms.TextBox()
        Me.Label214 = New System.Windows.Forms.Label()
        Me.Label215 = New System.Windows.Forms.Label()
        Me.txtHeightImpostaIvaRiep = New System.Windows.Forms.TextBox()
        Me.Label216 = New System.Windows.Forms.Label()
        Me.Label217 = New System.Windows.Forms.Label()
        Me.txtYImpostaIvaRiep = New System.Windows.Forms.TextBox()
        Me.Label218 = New System.Windows.Forms.Label()
        Me.Label219 = New System.Windows.Forms.Label()
        Me.txtXImpostaIvaRiep = New System.Windows.Forms.TextBox()
        Me.Label220 = New System.Windows.Forms.Label()
        Me.Label221 = New System.Windows.Forms.Label()
        Me.Label222 = New System.Windows.Forms.Label()
        Me.Panel24 = New System.Windows.Forms.Panel()
        Me.chkVisBordoAliqIvaRiep = New System.Windows.Forms.CheckBox()
        Me.chkEticAliqIvaRiepVisibile = New System.Windows.Forms.CheckBox()
        Me.txtWidthEticAliqIvaRiep = New System.Windows.Forms.TextBox()
        Me.Label205 = New System.Windows.Forms.Label()
        Me.Label206 = New System.Windows.Forms.Label()
        Me.txtHeightEticAliqIvaRiep = New System.Windows.Forms.TextBox()
        Me.Label207 = New System.Windows.Forms.Label()
        Me.Label208 = New System.Windows.Forms.Label()
        Me.txtYEticAliqIvaRiep = New System.Windows.Forms.TextBox()
        Me.Label209 = New System.Windows.Forms.Label()
        Me.Label210 = New System.Windows.Forms.Label()
        Me.txtXEticAliqIvaRiep = New System.Windows.Forms.TextBox()
        Me.Label211 = New System.Windows.Forms.Label()
        Me.Label212 = New System.Windows.Forms.Label()
        Me.Label213 = New System.Windows.Forms.Label()
        Me.Panel22 = New System.Windows.Forms.Panel()
        Me.chkVisBordoImponibileIvaRiep = New System.Windows.Forms.CheckBox()
        Me.chkImponibileIvaRiepVisibile = New System.Windows.Forms.CheckBox()
        Me.txtWidthImponibileIvaRiep = New System.Windows.Forms.TextBox()
        Me.Label187 = New System.Windows.Forms.Label()
        Me.Label188 = New System.Windows.Forms.Label()
        Me.txtHeightImponibileIvaRiep = New System.Windows.Forms.TextBox()
        Me.Label189 = New System.Windows.Forms.Label()
        Me.Label190 = New System.Windows.Forms.Label()
        Me.txtYImponibileIvaRiep = New System.Windows.Forms.TextBox()
        Me.Label191 = New System.Windows.Forms.Label()
        Me.Label192 = New System.Windows.Forms.Label()
        Me.txtXImponibileIvaRiep = New System.Windows.Forms.TextBox()
        Me.Label193 = New System.Windows.Forms.Label()
        Me.Label194 = New System.Windows.Forms.Label()
        Me.Label195 = New System.Windows.Forms.Label()
        Me.Panel26 = New System.Windows.Forms.Panel()
        Me.Label225 = New System.Windows.Forms.Label()
        Me.txtposYPagineSucc = New System.Windows.Forms.TextBox()
        Me.Label223 = New System.Windows.Forms.Label()
        Me.Label232 = New System.Windows.Forms.Label()
        Me.Label224 = New System.Windows.Forms.Label()
        Me.Panel27 = New System.Windows.Forms.Panel()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.btnRegistra = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.Panel21.SuspendLayout()
        Me.Panel23.SuspendLayout()
        Me.Panel25.SuspendLayout()
        Me.Panel24.SuspendLayout()
        Me.Panel22.SuspendLayout()
        Me.Panel26.SuspendLayout()
        Me.Panel27.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(6, 6)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(988, 600)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.Panel3)
        Me.TabPage1.Controls.Add(Me.Panel4)
        Me.TabPage1.Controls.Add(Me.Panel5)
        Me.TabPage1.Controls.Add(Me.Panel6)
        Me.TabPage1.Controls.Add(Me.Panel7)
        Me.TabPage1.Controls.Add(Me.Panel10)
        Me.TabPage1.Controls.Add(Me.Panel9)
        Me.TabPage1.Controls.Add(Me.Panel8)
        Me.TabPage1.Controls.Add(Me.Panel11)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(980, 574)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Intestazione"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label22)
        Me.Panel3.Controls.Add(Me.chkLogoVisibile)
        Me.Panel3.Controls.Add(Me.Label25)
        Me.Panel3.Controls.Add(Me.txtWidthLogo)
        Me.Panel3.Controls.Add(Me.Label26)
        Me.Panel3.Controls.Add(Me.Label27)
        Me.Panel3.Controls.Add(Me.txtHeightLogo)
        Me.Panel3.Controls.Add(Me.Label28)
        Me.Panel3.Controls.Add(Me.Label23)
        Me.Panel3.Controls.Add(Me.txtYLogo)
        Me.Panel3.Controls.Add(Me.Label24)
        Me.Panel3.Controls.Add(Me.Label21)
        Me.Panel3.Controls.Add(Me.txtXLogo)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Location = New System.Drawing.Point(6, 6)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(236, 132)
        Me.Panel3.TabIndex = 0
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label22.Location = New System.Drawing.Point(4, 3)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(150, 13)
        Me.Label22.TabIndex = 20
        Me.Label22.Text = "Logo"
        '
        'chkLogoVisibile
        '
        Me.chkLogoVisibile.AutoSize = True
        Me.chkLogoVisibile.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLogoVisibile.Location = New System.Drawing.Point(6, 19)
        Me.chkLogoVisibile.Name = "chkLogoVisibile"
        Me.chkLogoVisibile.Size = New System.Drawing.Size(60, 17)
        Me.chkLogoVisibile.TabIndex = 0
        Me.chkLogoVisibile.Text = "Visibile"
        Me.chkLogoVisibile.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(6, 87)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(60, 13)
        Me.Label25.TabIndex = 30
        Me.Label25.Text = "Larghezza"
        '
        'txtWidthLogo
        '
        Me.txtWidthLogo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWidthLogo.Location = New System.Drawing.Point(78, 84)
        Me.txtWidthLogo.Name = "txtWidthLogo"
        Me.txtWidthLogo.Size = New System.Drawing.Size(70, 20)
        Me.txtWidthLogo.TabIndex = 4
        Me.txtWidthLogo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.DimGray
        Me.Label26.Location = New System.Drawing.Point(152, 87)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(70, 13)
        Me.Label26.TabIndex = 31
        Me.Label26.Text = "del riquadro"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(6, 109)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(60, 13)
        Me.Label27.TabIndex = 32
        Me.Label27.Text = "Altezza"
        '
        'txtHeightLogo
        '
        Me.txtHeightLogo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHeightLogo.Location = New System.Drawing.Point(78, 106)
        Me.txtHeightLogo.Name = "txtHeightLogo"
        Me.txtHeightLogo.Size = New System.Drawing.Size(70, 20)
        Me.txtHeightLogo.TabIndex = 5
        Me.txtHeightLogo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.DimGray
        Me.Label28.Location = New System.Drawing.Point(152, 109)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(70, 13)
        Me.Label28.TabIndex = 33
        Me.Label28.Text = "del riquadro"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(6, 65)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(60, 13)
        Me.Label23.TabIndex = 34
        Me.Label23.Text = "Y"
        '
        'txtYLogo
        '
        Me.txtYLogo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYLogo.Location = New System.Drawing.Point(78, 62)
        Me.txtYLogo.Name = "txtYLogo"
        Me.txtYLogo.Size = New System.Drawing.Size(70, 20)
        Me.txtYLogo.TabIndex = 3
        Me.txtYLogo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.DimGray
        Me.Label24.Location = New System.Drawing.Point(152, 65)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(70, 13)
        Me.Label24.TabIndex = 35
        Me.Label24.Text = "verticale"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(6, 43)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(60, 13)
        Me.Label21.TabIndex = 36
        Me.Label21.Text = "X"
        '
        'txtXLogo
        '
        Me.txtXLogo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtXLogo.Location = New System.Drawing.Point(78, 40)
        Me.txtXLogo.Name = "txtXLogo"
        Me.txtXLogo.Size = New System.Drawing.Size(70, 20)
        Me.txtXLogo.TabIndex = 2
        Me.txtXLogo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.DimGray
        Me.Label20.Location = New System.Drawing.Point(152, 43)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(70, 13)
        Me.Label20.TabIndex = 37
        Me.Label20.Text = "orizzontale"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Label37)
        Me.Panel4.Controls.Add(Me.chkVisBordoEticDest)
        Me.Panel4.Controls.Add(Me.chkEticDestTopVisibile)
        Me.Panel4.Controls.Add(Me.Label29)
        Me.Panel4.Controls.Add(Me.txtWidthTopDestinazione)
        Me.Panel4.Controls.Add(Me.Label30)
        Me.Panel4.Controls.Add(Me.Label31)
        Me.Panel4.Controls.Add(Me.txtHeightTopDestinazione)
        Me.Panel4.Controls.Add(Me.Label32)
        Me.Panel4.Controls.Add(Me.Label33)
        Me.Panel4.Controls.Add(Me.txtYTopDestinazione)
        Me.Panel4.Controls.Add(Me.Label34)
        Me.Panel4.Controls.Add(Me.Label35)
        Me.Panel4.Controls.Add(Me.txtXTopDestinazione)
        Me.Panel4.Controls.Add(Me.Label36)
        Me.Panel4.Location = New System.Drawing.Point(246, 6)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(236, 132)
        Me.Panel4.TabIndex = 1
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label37.Location = New System.Drawing.Point(4, 3)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(150, 13)
        Me.Label37.TabIndex = 20
        Me.Label37.Text = "Destinatario"
        '
        'chkVisBordoEticDest
        '
        Me.chkVisBordoEticDest.AutoSize = True
        Me.chkVisBordoEticDest.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVisBordoEticDest.Location = New System.Drawing.Point(118, 19)
        Me.chkVisBordoEticDest.Name = "chkVisBordoEticDest"
        Me.chkVisBordoEticDest.Size = New System.Drawing.Size(60, 17)
        Me.chkVisBordoEticDest.TabIndex = 1
        Me.chkVisBordoEticDest.Text = "Bordo"
        Me.chkVisBordoEticDest.UseVisualStyleBackColor = True
        '
        'chkEticDestTopVisibile
        '
        Me.chkEticDestTopVisibile.AutoSize = True
        Me.chkEticDestTopVisibile.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEticDestTopVisibile.Location = New System.Drawing.Point(6, 19)
        Me.chkEticDestTopVisibile.Name = "chkEticDestTopVisibile"
        Me.chkEticDestTopVisibile.Size = New System.Drawing.Size(60, 17)
        Me.chkEticDestTopVisibile.TabIndex = 0
        Me.chkEticDestTopVisibile.Text = "Visibile"
        Me.chkEticDestTopVisibile.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(6, 87)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(60, 13)
        Me.Label29.TabIndex = 30
        Me.Label29.Text = "Larghezza"
        '
        'txtWidthTopDestinazione
        '
        Me.txtWidthTopDestinazione.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWidthTopDestinazione.Location = New System.Drawing.Point(78, 84)
        Me.txtWidthTopDestinazione.Name = "txtWidthTopDestinazione"
        Me.txtWidthTopDestinazione.Size = New System.Drawing.Size(70, 20)
        Me.txtWidthTopDestinazione.TabIndex = 4
        Me.txtWidthTopDestinazione.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.DimGray
        Me.Label30.Location = New System.Drawing.Point(152, 87)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(70, 13)
        Me.Label30.TabIndex = 31
        Me.Label30.Text = "del riquadro"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(6, 109)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(60, 13)
        Me.Label31.TabIndex = 32
        Me.Label31.Text = "Altezza"
        '
        'txtHeightTopDestinazione
        '
        Me.txtHeightTopDestinazione.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHeightTopDestinazione.Location = New System.Drawing.Point(78, 106)
        Me.txtHeightTopDestinazione.Name = "txtHeightTopDestinazione"
        Me.txtHeightTopDestinazione.Size = New System.Drawing.Size(70, 20)
        Me.txtHeightTopDestinazione.TabIndex = 5
        Me.txtHeightTopDestinazione.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.DimGray
        Me.Label32.Location = New System.Drawing.Point(152, 109)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(70, 13)
        Me.Label32.TabIndex = 33
        Me.Label32.Text = "del riquadro"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(6, 65)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(60, 13)
        Me.Label33.TabIndex = 34
        Me.Label33.Text = "Y"
        '
        'txtYTopDestinazione
        '
        Me.txtYTopDestinazione.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYTopDestinazione.Location = New System.Drawing.Point(78, 62)
        Me.txtYTopDestinazione.Name = "txtYTopDestinazione"
        Me.txtYTopDestinazione.Size = New System.Drawing.Size(70, 20)
        Me.txtYTopDestinazione.TabIndex = 3
        Me.txtYTopDestinazione.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.DimGray
        Me.Label34.Location = New System.Drawing.Point(152, 65)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(70, 13)
        Me.Label34.TabIndex = 35
        Me.Label34.Text = "verticale"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(6, 43)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(60, 13)
        Me.Label35.TabIndex = 36
        Me.Label35.Text = "X"
        '
        'txtXTopDestinazione
        '
        Me.txtXTopDestinazione.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtXTopDestinazione.Location = New System.Drawing.Point(78, 40)
        Me.txtXTopDestinazione.Name = "txtXTopDestinazione"
        Me.txtXTopDestinazione.Size = New System.Drawing.Size(70, 20)
        Me.txtXTopDestinazione.TabIndex = 2
        Me.txtXTopDestinazione.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.DimGray
        Me.Label36.Location = New System.Drawing.Point(152, 43)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(70, 13)
        Me.Label36.TabIndex = 37
        Me.Label36.Text = "orizzontale"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label46)
        Me.Panel5.Controls.Add(Me.chkVisBordoEticTipoDoc)
        Me.Panel5.Controls.Add(Me.chkVisEticTipoDoc)
        Me.Panel5.Controls.Add(Me.Label38)
        Me.Panel5.Controls.Add(Me.txtWidthEticTipoDoc)
        Me.Panel5.Controls.Add(Me.Label39)
        Me.Panel5.Controls.Add(Me.Label40)
        Me.Panel5.Controls.Add(Me.txtHeightEticTipoDoc)
        Me.Panel5.Controls.Add(Me.Label41)
        Me.Panel5.Controls.Add(Me.Label42)
        Me.Panel5.Controls.Add(Me.txtYEticTipoDoc)
        Me.Panel5.Controls.Add(Me.Label43)
        Me.Panel5.Controls.Add(Me.Label44)
        Me.Panel5.Controls.Add(Me.txtXEticTipoDoc)
        Me.Panel5.Controls.Add(Me.Label45)
        Me.Panel5.Location = New System.Drawing.Point(486, 6)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(236, 132)
        Me.Panel5.TabIndex = 2
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label46.Location = New System.Drawing.Point(4, 3)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(150, 13)
        Me.Label46.TabIndex = 20
        Me.Label46.Text = "Tipo Documento"
        '
        'chkVisBordoEticTipoDoc
        '
        Me.chkVisBordoEticTipoDoc.AutoSize = True
        Me.chkVisBordoEticTipoDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVisBordoEticTipoDoc.Location = New System.Drawing.Point(118, 19)
        Me.chkVisBordoEticTipoDoc.Name = "chkVisBordoEticTipoDoc"
        Me.chkVisBordoEticTipoDoc.Size = New System.Drawing.Size(60, 17)
        Me.chkVisBordoEticTipoDoc.TabIndex = 1
        Me.chkVisBordoEticTipoDoc.Text = "Bordo"
        Me.chkVisBordoEticTipoDoc.UseVisualStyleBackColor = True
        '
        'chkVisEticTipoDoc
        '
        Me.chkVisEticTipoDoc.AutoSize = True
        Me.chkVisEticTipoDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVisEticTipoDoc.Location = New System.Drawing.Point(6, 19)
        Me.chkVisEticTipoDoc.Name = "chkVisEticTipoDoc"
        Me.chkVisEticTipoDoc.Size = New System.Drawing.Size(60, 17)
        Me.chkVisEticTipoDoc.TabIndex = 0
        Me.chkVisEticTipoDoc.Text = "Visibile"
        Me.chkVisEticTipoDoc.UseVisualStyleBackColor = True
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(6, 87)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(60, 13)
        Me.Label38.TabIndex = 30
        Me.Label38.Text = "Larghezza"
        '
        'txtWidthEticTipoDoc
        '
        Me.txtWidthEticTipoDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWidthEticTipoDoc.Location = New System.Drawing.Point(78, 84)
        Me.txtWidthEticTipoDoc.Name = "txtWidthEticTipoDoc"
        Me.txtWidthEticTipoDoc.Size = New System.Drawing.Size(70, 20)
        Me.txtWidthEticTipoDoc.TabIndex = 4
        Me.txtWidthEticTipoDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.DimGray
        Me.Label39.Location = New System.Drawing.Point(152, 87)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(70, 13)
        Me.Label39.TabIndex = 31
        Me.Label39.Text = "del riquadro"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(6, 109)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(60, 13)
        Me.Label40.TabIndex = 32
        Me.Label40.Text = "Altezza"
        '
        'txtHeightEticTipoDoc
        '
        Me.txtHeightEticTipoDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHeightEticTipoDoc.Location = New System.Drawing.Point(78, 106)
        Me.txtHeightEticTipoDoc.Name = "txtHeightEticTipoDoc"
        Me.txtHeightEticTipoDoc.Size = New System.Drawing.Size(70, 20)
        Me.txtHeightEticTipoDoc.TabIndex = 5
        Me.txtHeightEticTipoDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.DimGray
        Me.Label41.Location = New System.Drawing.Point(152, 109)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(70, 13)
        Me.Label41.TabIndex = 33
        Me.Label41.Text = "del riquadro"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(6, 65)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(60, 13)
        Me.Label42.TabIndex = 34
        Me.Label42.Text = "Y"
        '
        'txtYEticTipoDoc
        '
        Me.txtYEticTipoDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYEticTipoDoc.Location = New System.Drawing.Point(78, 62)
        Me.txtYEticTipoDoc.Name = "txtYEticTipoDoc"
        Me.txtYEticTipoDoc.Size = New System.Drawing.Size(70, 20)
        Me.txtYEticTipoDoc.TabIndex = 3
        Me.txtYEticTipoDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.DimGray
        Me.Label43.Location = New System.Drawing.Point(152, 65)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(70, 13)
        Me.Label43.TabIndex = 35
        Me.Label43.Text = "verticale"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(6, 43)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(60, 13)
        Me.Label44.TabIndex = 36
        Me.Label44.Text = "X"
        '
        'txtXEticTipoDoc
        '
        Me.txtXEticTipoDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtXEticTipoDoc.Location = New System.Drawing.Point(78, 40)
        Me.txtXEticTipoDoc.Name = "txtXEticTipoDoc"
        Me.txtXEticTipoDoc.Size = New System.Drawing.Size(70, 20)
        Me.txtXEticTipoDoc.TabIndex = 2
        Me.txtXEticTipoDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.DimGray
        Me.Label45.Location = New System.Drawing.Point(152, 43)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(70, 13)
        Me.Label45.TabIndex = 37
        Me.Label45.Text = "orizzontale"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.Label55)
        Me.Panel6.Controls.Add(Me.chkVisBordoEticNumDoc)
        Me.Panel6.Controls.Add(Me.chkVisEticNumDoc)
        Me.Panel6.Controls.Add(Me.Label47)
        Me.Panel6.Controls.Add(Me.txtWidthEticNumDoc)
        Me.Panel6.Controls.Add(Me.Label48)
        Me.Panel6.Controls.Add(Me.Label49)
        Me.Panel6.Controls.Add(Me.txtHeightEticNumDoc)
        Me.Panel6.Controls.Add(Me.Label50)
        Me.Panel6.Controls.Add(Me.Label51)
        Me.Panel6.Controls.Add(Me.txtYEticNumDoc)
        Me.Panel6.Controls.Add(Me.Label52)
        Me.Panel6.Controls.Add(Me.Label53)
        Me.Panel6.Controls.Add(Me.txtXEticNumDoc)
        Me.Panel6.Controls.Add(Me.Label54)
        Me.Panel6.Location = New System.Drawing.Point(726, 6)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(236, 132)
        Me.Panel6.TabIndex = 3
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label55.Location = New System.Drawing.Point(4, 3)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(150, 13)
        Me.Label55.TabIndex = 20
        Me.Label55.Text = "Numero Documento"
        '
        'chkVisBordoEticNumDoc
        '
        Me.chkVisBordoEticNumDoc.AutoSize = True
        Me.chkVisBordoEticNumDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVisBordoEticNumDoc.Location = New System.Drawing.Point(118, 19)
        Me.chkVisBordoEticNumDoc.Name = "chkVisBordoEticNumDoc"
        Me.chkVisBordoEticNumDoc.Size = New System.Drawing.Size(60, 17)
        Me.chkVisBordoEticNumDoc.TabIndex = 1
        Me.chkVisBordoEticNumDoc.Text = "Bordo"
        Me.chkVisBordoEticNumDoc.UseVisualStyleBackColor = True
        '
        'chkVisEticNumDoc
        '
        Me.chkVisEticNumDoc.AutoSize = True
        Me.chkVisEticNumDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVisEticNumDoc.Location = New System.Drawing.Point(6, 19)
        Me.chkVisEticNumDoc.Name = "chkVisEticNumDoc"
        Me.chkVisEticNumDoc.Size = New System.Drawing.Size(60, 17)
        Me.chkVisEticNumDoc.TabIndex = 0
        Me.chkVisEticNumDoc.Text = "Visibile"
        Me.chkVisEticNumDoc.UseVisualStyleBackColor = True
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(6, 87)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(60, 13)
        Me.Label47.TabIndex = 30
        Me.Label47.Text = "Larghezza"
        '
        'txtWidthEticNumDoc
        '
        Me.txtWidthEticNumDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWidthEticNumDoc.Location = New System.Drawing.Point(78, 84)
        Me.txtWidthEticNumDoc.Name = "txtWidthEticNumDoc"
        Me.txtWidthEticNumDoc.Size = New System.Drawing.Size(70, 20)
        Me.txtWidthEticNumDoc.TabIndex = 4
        Me.txtWidthEticNumDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.DimGray
        Me.Label48.Location = New System.Drawing.Point(152, 87)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(70, 13)
        Me.Label48.TabIndex = 31
        Me.Label48.Text = "del riquadro"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(6, 109)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(60, 13)
        Me.Label49.TabIndex = 32
        Me.Label49.Text = "Altezza"
        '
        'txtHeightEticNumDoc
        '
        Me.txtHeightEticNumDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHeightEticNumDoc.Location = New System.Drawing.Point(78, 106)
        Me.txtHeightEticNumDoc.Name = "txtHeightEticNumDoc"
        Me.txtHeightEticNumDoc.Size = New System.Drawing.Size(70, 20)
        Me.txtHeightEticNumDoc.TabIndex = 5
        Me.txtHeightEticNumDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.DimGray
        Me.Label50.Location = New System.Drawing.Point(152, 109)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(70, 13)
        Me.Label50.TabIndex = 33
        Me.Label50.Text = "del riquadro"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(6, 65)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(60, 13)
        Me.Label51.TabIndex = 34
        Me.Label51.Text = "Y"
        '
        'txtYEticNumDoc
        '
        Me.txtYEticNumDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYEticNumDoc.Location = New System.Drawing.Point(78, 62)
        Me.txtYEticNumDoc.Name = "txtYEticNumDoc"
        Me.txtYEticNumDoc.Size = New System.Drawing.Size(70, 20)
        Me.txtYEticNumDoc.TabIndex = 3
        Me.txtYEticNumDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.DimGray
        Me.Label52.Location = New System.Drawing.Point(152, 65)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(70, 13)
        Me.Label52.TabIndex = 35
        Me.Label52.Text = "verticale"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(6, 43)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(60, 13)
        Me.Label53.TabIndex = 36
        Me.Label53.Text = "X"
        '
        'txtXEticNumDoc
        '
        Me.txtXEticNumDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtXEticNumDoc.Location = New System.Drawing.Point(78, 40)
        Me.txtXEticNumDoc.Name = "txtXEticNumDoc"
        Me.txtXEticNumDoc.Size = New System.Drawing.Size(70, 20)
        Me.txtXEticNumDoc.TabIndex = 2
        Me.txtXEticNumDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.DimGray
        Me.Label54.Location = New System.Drawing.Point(152, 43)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(70, 13)
        Me.Label54.TabIndex = 37
        Me.Label54.Text = "orizzontale"
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.Label64)
        Me.Panel7.Controls.Add(Me.chkVisBordoEticDataDoc)
        Me.Panel7.Controls.Add(Me.chkVisEticDataDoc)
        Me.Panel7.Controls.Add(Me.Label56)
        Me.Panel7.Controls.Add(Me.txtWidthEticDataDoc)
        Me.Panel7.Controls.Add(Me.Label57)
        Me.Panel7.Controls.Add(Me.Label58)
        Me.Panel7.Controls.Add(Me.txtHeightEticDataDoc)
        Me.Panel7.Controls.Add(Me.Label59)
        Me.Panel7.Controls.Add(Me.Label60)
        Me.Panel7.Controls.Add(Me.txtYEticDataDoc)
        Me.Panel7.Controls.Add(Me.Label61)
        Me.Panel7.Controls.Add(Me.Label62)
        Me.Panel7.Controls.Add(Me.txtXEticDataDoc)
        Me.Panel7.Controls.Add(Me.Label63)
        Me.Panel7.Location = New System.Drawing.Point(6, 142)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(236, 132)
        Me.Panel7.TabIndex = 4
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label64.Location = New System.Drawing.Point(4, 3)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(150, 13)
        Me.Label64.TabIndex = 20
        Me.Label64.Text = "Data Documento"
        '
        'chkVisBordoEticDataDoc
        '
        Me.chkVisBordoEticDataDoc.AutoSize = True
        Me.chkVisBordoEticDataDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVisBordoEticDataDoc.Location = New System.Drawing.Point(118, 19)
        Me.chkVisBordoEticDataDoc.Name = "chkVisBordoEticDataDoc"
        Me.chkVisBordoEticDataDoc.Size = New System.Drawing.Size(60, 17)
        Me.chkVisBordoEticDataDoc.TabIndex = 1
        Me.chkVisBordoEticDataDoc.Text = "Bordo"
        Me.chkVisBordoEticDataDoc.UseVisualStyleBackColor = True
        '
        'chkVisEticDataDoc
        '
        Me.chkVisEticDataDoc.AutoSize = True
        Me.chkVisEticDataDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVisEticDataDoc.Location = New System.Drawing.Point(6, 19)
        Me.chkVisEticDataDoc.Name = "chkVisEticDataDoc"
        Me.chkVisEticDataDoc.Size = New System.Drawing.Size(60, 17)
        Me.chkVisEticDataDoc.TabIndex = 0
        Me.chkVisEticDataDoc.Text = "Visibile"
        Me.chkVisEticDataDoc.UseVisualStyleBackColor = True
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(6, 87)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(60, 13)
        Me.Label56.TabIndex = 30
        Me.Label56.Text = "Larghezza"
        '
        'txtWidthEticDataDoc
        '
        Me.txtWidthEticDataDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWidthEticDataDoc.Location = New System.Drawing.Point(78, 84)
        Me.txtWidthEticDataDoc.Name = "txtWidthEticDataDoc"
        Me.txtWidthEticDataDoc.Size = New System.Drawing.Size(70, 20)
        Me.txtWidthEticDataDoc.TabIndex = 4
        Me.txtWidthEticDataDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.DimGray
        Me.Label57.Location = New System.Drawing.Point(152, 87)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(70, 13)
        Me.Label57.TabIndex = 31
        Me.Label57.Text = "del riquadro"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(6, 109)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(60, 13)
        Me.Label58.TabIndex = 32
        Me.Label58.Text = "Altezza"
        '
        'txtHeightEticDataDoc
        '
        Me.txtHeightEticDataDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHeightEticDataDoc.Location = New System.Drawing.Point(78, 106)
        Me.txtHeightEticDataDoc.Name = "txtHeightEticDataDoc"
        Me.txtHeightEticDataDoc.Size = New System.Drawing.Size(70, 20)
        Me.txtHeightEticDataDoc.TabIndex = 5
        Me.txtHeightEticDataDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.DimGray
        Me.Label59.Location = New System.Drawing.Point(152, 109)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(70, 13)
        Me.Label59.TabIndex = 33
        Me.Label59.Text = "del riquadro"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(6, 65)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(60, 13)
        Me.Label60.TabIndex = 34
        Me.Label60.Text = "Y"
        '
        'txtYEticDataDoc
        '
        Me.txtYEticDataDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYEticDataDoc.Location = New System.Drawing.Point(78, 62)
        Me.txtYEticDataDoc.Name = "txtYEticDataDoc"
        Me.txtYEticDataDoc.Size = New System.Drawing.Size(70, 20)
        Me.txtYEticDataDoc.TabIndex = 3
        Me.txtYEticDataDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.DimGray
        Me.Label61.Location = New System.Drawing.Point(152, 65)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(70, 13)
        Me.Label61.TabIndex = 35
        Me.Label61.Text = "verticale"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(6, 43)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(60, 13)
        Me.Label62.TabIndex = 36
        Me.Label62.Text = "X"
        '
        'txtXEticDataDoc
        '
        Me.txtXEticDataDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtXEticDataDoc.Location = New System.Drawing.Point(78, 40)
        Me.txtXEticDataDoc.Name = "txtXEticDataDoc"
        Me.txtXEticDataDoc.Size = New System.Drawing.Size(70, 20)
        Me.txtXEticDataDoc.TabIndex = 2
        Me.txtXEticDataDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.DimGray
        Me.Label63.Location = New System.Drawing.Point(152, 43)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(70, 13)
        Me.Label63.TabIndex = 37
        Me.Label63.Text = "orizzontale"
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.Label91)
        Me.Panel10.Controls.Add(Me.chkVisBordoEticCodCliente)
        Me.Panel10.Controls.Add(Me.chkVisEticCodCliente)
        Me.Panel10.Controls.Add(Me.Label83)
        Me.Panel10.Controls.Add(Me.txtWidthEticCodCliente)
        Me.Panel10.Controls.Add(Me.Label84)
        Me.Panel10.Controls.Add(Me.Label85)
        Me.Panel10.Controls.Add(Me.txtHeightEticCodCliente)
        Me.Panel10.Controls.Add(Me.Label86)
        Me.Panel10.Controls.Add(Me.Label87)
        Me.Panel10.Controls.Add(Me.txtYEticCodCliente)
        Me.Panel10.Controls.Add(Me.Label88)
        Me.Panel10.Controls.Add(Me.Label89)
        Me.Panel10.Controls.Add(Me.txtXEticCodCliente)
        Me.Panel10.Controls.Add(Me.Label90)
        Me.Panel10.Location = New System.Drawing.Point(246, 142)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(236, 132)
        Me.Panel10.TabIndex = 5
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label91.Location = New System.Drawing.Point(4, 3)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(150, 13)
        Me.Label91.TabIndex = 20
        Me.Label91.Text = "Codice Cliente"
        '
        'chkVisBordoEticCodCliente
        '
        Me.chkVisBordoEticCodCliente.AutoSize = True
        Me.chkVisBordoEticCodCliente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVisBordoEticCodCliente.Location = New System.Drawing.Point(118, 19)
        Me.chkVisBordoEticCodCliente.Name = "chkVisBordoEticCodCliente"
        Me.chkVisBordoEticCodCliente.Size = New System.Drawing.Size(60, 17)
        Me.chkVisBordoEticCodCliente.TabIndex = 1
        Me.chkVisBordoEticCodCliente.Text = "Bordo"
        Me.chkVisBordoEticCodCliente.UseVisualStyleBackColor = True
        '
        'chkVisEticCodCliente
        '
        Me.chkVisEticCodCliente.AutoSize = True
        Me.chkVisEticCodCliente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVisEticCodCliente.Location = New System.Drawing.Point(6, 19)
        Me.chkVisEticCodCliente.Name = "chkVisEticCodCliente"
        Me.chkVisEticCodCliente.Size = New System.Drawing.Size(60, 17)
        Me.chkVisEticCodCliente.TabIndex = 0
        Me.chkVisEticCodCliente.Text = "Visibile"
        Me.chkVisEticCodCliente.UseVisualStyleBackColor = True
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.Location = New System.Drawing.Point(6, 87)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(60, 13)
        Me.Label83.TabIndex = 30
        Me.Label83.Text = "Larghezza"
        '
        'txtWidthEticCodCliente
        '
        Me.txtWidthEticCodCliente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWidthEticCodCliente.Location = New System.Drawing.Point(78, 84)
        Me.txtWidthEticCodCliente.Name = "txtWidthEticCodCliente"
        Me.txtWidthEticCodCliente.Size = New System.Drawing.Size(70, 20)
        Me.txtWidthEticCodCliente.TabIndex = 4
        Me.txtWidthEticCodCliente.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.ForeColor = System.Drawing.Color.DimGray
        Me.Label84.Location = New System.Drawing.Point(152, 87)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(70, 13)
        Me.Label84.TabIndex = 31
        Me.Label84.Text = "del riquadro"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.Location = New System.Drawing.Point(6, 109)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(60, 13)
        Me.Label85.TabIndex = 32
        Me.Label85.Text = "Altezza"
        '
        'txtHeightEticCodCliente
        '
        Me.txtHeightEticCodCliente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHeightEticCodCliente.Location = New System.Drawing.Point(78, 106)
        Me.txtHeightEticCodCliente.Name = "txtHeightEticCodCliente"
        Me.txtHeightEticCodCliente.Size = New System.Drawing.Size(70, 20)
        Me.txtHeightEticCodCliente.TabIndex = 5
        Me.txtHeightEticCodCliente.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.ForeColor = System.Drawing.Color.DimGray
        Me.Label86.Location = New System.Drawing.Point(152, 109)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(70, 13)
        Me.Label86.TabIndex = 33
        Me.Label86.Text = "del riquadro"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.Location = New System.Drawing.Point(6, 65)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(60, 13)
        Me.Label87.TabIndex = 34
        Me.Label87.Text = "Y"
        '
        'txtYEticCodCliente
        '
        Me.txtYEticCodCliente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYEticCodCliente.Location = New System.Drawing.Point(78, 62)
        Me.txtYEticCodCliente.Name = "txtYEticCodCliente"
        Me.txtYEticCodCliente.Size = New System.Drawing.Size(70, 20)
        Me.txtYEticCodCliente.TabIndex = 3
        Me.txtYEticCodCliente.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.ForeColor = System.Drawing.Color.DimGray
        Me.Label88.Location = New System.Drawing.Point(152, 65)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(70, 13)
        Me.Label88.TabIndex = 35
        Me.Label88.Text = "verticale"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.Location = New System.Drawing.Point(6, 43)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(60, 13)
        Me.Label89.TabIndex = 36
        Me.Label89.Text = "X"
        '
        'txtXEticCodCliente
        '
        Me.txtXEticCodCliente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtXEticCodCliente.Location = New System.Drawing.Point(78, 40)
        Me.txtXEticCodCliente.Name = "txtXEticCodCliente"
        Me.txtXEticCodCliente.Size = New System.Drawing.Size(70, 20)
        Me.txtXEticCodCliente.TabIndex = 2
        Me.txtXEticCodCliente.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.ForeColor = System.Drawing.Color.DimGray
        Me.Label90.Location = New System.Drawing.Point(152, 43)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(70, 13)
        Me.Label90.TabIndex = 37
        Me.Label90.Text = "orizzontale"
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.Label82)
        Me.Panel9.Controls.Add(Me.chkVisBordoEticPiva)
        Me.Panel9.Controls.Add(Me.chkVisEticPiva)
        Me.Panel9.Controls.Add(Me.Label74)
        Me.Panel9.Controls.Add(Me.txtWidthEticPiva)
        Me.Panel9.Controls.Add(Me.Label75)
        Me.Panel9.Controls.Add(Me.Label76)
        Me.Panel9.Controls.Add(Me.txtHeightEticPiva)
        Me.Panel9.Controls.Add(Me.Label77)
        Me.Panel9.Controls.Add(Me.Label78)
        Me.Panel9.Controls.Add(Me.txtYEticPiva)
        Me.Panel9.Controls.Add(Me.Label79)
        Me.Panel9.Controls.Add(Me.Label80)
        Me.Panel9.Controls.Add(Me.txtXEticPiva)
        Me.Panel9.Controls.Add(Me.Label81)
        Me.Panel9.Location = New System.Drawing.Point(486, 142)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(236, 132)
        Me.Panel9.TabIndex = 6
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label82.Location = New System.Drawing.Point(4, 3)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(150, 13)
        Me.Label82.TabIndex = 20
        Me.Label82.Text = "Partita IVA"
        '
        'chkVisBordoEticPiva
        '
        Me.chkVisBordoEticPiva.AutoSize = True
        Me.chkVisBordoEticPiva.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVisBordoEticPiva.Location = New System.Drawing.Point(118, 19)
        Me.chkVisBordoEticPiva.Name = "chkVisBordoEticPiva"
        Me.chkVisBordoEticPiva.Size = New System.Drawing.Size(60, 17)
        Me.chkVisBordoEticPiva.TabIndex = 1
        Me.chkVisBordoEticPiva.Text = "Bordo"
        Me.chkVisBordoEticPiva.UseVisualStyleBackColor = True
        '
        'chkVisEticPiva
        '
        Me.chkVisEticPiva.AutoSize = True
        Me.chkVisEticPiva.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVisEticPiva.Location = New System.Drawing.Point(6, 19)
        Me.chkVisEticPiva.Name = "chkVisEticPiva"
        Me.chkVisEticPiva.Size = New System.Drawing.Size(60, 17)
        Me.chkVisEticPiva.TabIndex = 0
        Me.chkVisEticPiva.Text = "Visibile"
        Me.chkVisEticPiva.UseVisualStyleBackColor = True
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(6, 87)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(60, 13)
        Me.Label74.TabIndex = 30
        Me.Label74.Text = "Larghezza"
        '
        'txtWidthEticPiva
        '
        Me.txtWidthEticPiva.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWidthEticPiva.Location = New System.Drawing.Point(78, 84)
        Me.txtWidthEticPiva.Name = "txtWidthEticPiva"
        Me.txtWidthEticPiva.Size = New System.Drawing.Size(70, 20)
        Me.txtWidthEticPiva.TabIndex = 4
        Me.txtWidthEticPiva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.ForeColor = System.Drawing.Color.DimGray
        Me.Label75.Location = New System.Drawing.Point(152, 87)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(70, 13)
        Me.Label75.TabIndex = 31
        Me.Label75.Text = "del riquadro"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(6, 109)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(60, 13)
        Me.Label76.TabIndex = 32
        Me.Label76.Text = "Altezza"
        '
        'txtHeightEticPiva
        '
        Me.txtHeightEticPiva.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHeightEticPiva.Location = New System.Drawing.Point(78, 106)
        Me.txtHeightEticPiva.Name = "txtHeightEticPiva"
        Me.txtHeightEticPiva.Size = New System.Drawing.Size(70, 20)
        Me.txtHeightEticPiva.TabIndex = 5
        Me.txtHeightEticPiva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.ForeColor = System.Drawing.Color.DimGray
        Me.Label77.Location = New System.Drawing.Point(152, 109)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(70, 13)
        Me.Label77.TabIndex = 33
        Me.Label77.Text = "del riquadro"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.Location = New System.Drawing.Point(6, 65)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(60, 13)
        Me.Label78.TabIndex = 34
        Me.Label78.Text = "Y"
        '
        'txtYEticPiva
        '
        Me.txtYEticPiva.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYEticPiva.Location = New System.Drawing.Point(78, 62)
        Me.txtYEticPiva.Name = "txtYEticPiva"
        Me.txtYEticPiva.Size = New System.Drawing.Size(70, 20)
        Me.txtYEticPiva.TabIndex = 3
        Me.txtYEticPiva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.ForeColor = System.Drawing.Color.DimGray
        Me.Label79.Location = New System.Drawing.Point(152, 65)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(70, 13)
        Me.Label79.TabIndex = 35
        Me.Label79.Text = "verticale"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.Location = New System.Drawing.Point(6, 43)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(60, 13)
        Me.Label80.TabIndex = 36
        Me.Label80.Text = "X"
        '
        'txtXEticPiva
        '
        Me.txtXEticPiva.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtXEticPiva.Location = New System.Drawing.Point(78, 40)
        Me.txtXEticPiva.Name = "txtXEticPiva"
        Me.txtXEticPiva.Size = New System.Drawing.Size(70, 20)
        Me.txtXEticPiva.TabIndex = 2
        Me.txtXEticPiva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.ForeColor = System.Drawing.Color.DimGray
        Me.Label81.Location = New System.Drawing.Point(152, 43)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(70, 13)
        Me.Label81.TabIndex = 37
        Me.Label81.Text = "orizzontale"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.Label73)
        Me.Panel8.Controls.Add(Me.chkVisBordoEticCodFisc)
        Me.Panel8.Controls.Add(Me.chkVisEticCodFisc)
        Me.Panel8.Controls.Add(Me.Label65)
        Me.Panel8.Controls.Add(Me.txtWidthEticCodFisc)
        Me.Panel8.Controls.Add(Me.Label66)
        Me.Panel8.Controls.Add(Me.Label67)
        Me.Panel8.Controls.Add(Me.txtHeightEticCodFisc)
        Me.Panel8.Controls.Add(Me.Label68)
        Me.Panel8.Controls.Add(Me.Label69)
        Me.Panel8.Controls.Add(Me.txtYEticCodFisc)
        Me.Panel8.Controls.Add(Me.Label70)
        Me.Panel8.Controls.Add(Me.Label71)
        Me.Panel8.Controls.Add(Me.txtXEticCodFisc)
        Me.Panel8.Controls.Add(Me.Label72)
        Me.Panel8.Location = New System.Drawing.Point(726, 142)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(236, 132)
        Me.Panel8.TabIndex = 7
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label73.Location = New System.Drawing.Point(4, 3)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(150, 13)
        Me.Label73.TabIndex = 20
        Me.Label73.Text = "Codice Fiscale"
        '
        'chkVisBordoEticCodFisc
        '
        Me.chkVisBordoEticCodFisc.AutoSize = True
        Me.chkVisBordoEticCodFisc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVisBordoEticCodFisc.Location = New System.Drawing.Point(118, 19)
        Me.chkVisBordoEticCodFisc.Name = "chkVisBordoEticCodFisc"
        Me.chkVisBordoEticCodFisc.Size = New System.Drawing.Size(60, 17)
        Me.chkVisBordoEticCodFisc.TabIndex = 1
        Me.chkVisBordoEticCodFisc.Text = "Bordo"
        Me.chkVisBordoEticCodFisc.UseVisualStyleBackColor = True
        '
        'chkVisEticCodFisc
        '
        Me.chkVisEticCodFisc.AutoSize = True
        Me.chkVisEticCodFisc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVisEticCodFisc.Location = New System.Drawing.Point(6, 19)
        Me.chkVisEticCodFisc.Name = "chkVisEticCodFisc"
        Me.chkVisEticCodFisc.Size = New System.Drawing.Size(60, 17)
        Me.chkVisEticCodFisc.TabIndex = 0
        Me.chkVisEticCodFisc.Text = "Visibile"
        Me.chkVisEticCodFisc.UseVisualStyleBackColor = True
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(6, 87)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(60, 13)
        Me.Label65.TabIndex = 30
        Me.Label65.Text = "Larghezza"
        '
        'txtWidthEticCodFisc
        '
        Me.txtWidthEticCodFisc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWidthEticCodFisc.Location = New System.Drawing.Point(78, 84)
        Me.txtWidthEticCodFisc.Name = "txtWidthEticCodFisc"
        Me.txtWidthEticCodFisc.Size = New System.Drawing.Size(70, 20)
        Me.txtWidthEticCodFisc.TabIndex = 4
        Me.txtWidthEticCodFisc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.DimGray
        Me.Label66.Location = New System.Drawing.Point(152, 87)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(70, 13)
        Me.Label66.TabIndex = 31
        Me.Label66.Text = "del riquadro"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(6, 109)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(60, 13)
        Me.Label67.TabIndex = 32
        Me.Label67.Text = "Altezza"
        '
        'txtHeightEticCodFisc
        '
        Me.txtHeightEticCodFisc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHeightEticCodFisc.Location = New System.Drawing.Point(78, 106)
        Me.txtHeightEticCodFisc.Name = "txtHeightEticCodFisc"
        Me.txtHeightEticCodFisc.Size = New System.Drawing.Size(70, 20)
        Me.txtHeightEticCodFisc.TabIndex = 5
        Me.txtHeightEticCodFisc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.DimGray
        Me.Label68.Location = New System.Drawing.Point(152, 109)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(70, 13)
        Me.Label68.TabIndex = 33
        Me.Label68.Text = "del riquadro"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(6, 65)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(60, 13)
        Me.Label69.TabIndex = 34
        Me.Label69.Text = "Y"
        '
        'txtYEticCodFisc
        '
        Me.txtYEticCodFisc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYEticCodFisc.Location = New System.Drawing.Point(78, 62)
        Me.txtYEticCodFisc.Name = "txtYEticCodFisc"
        Me.txtYEticCodFisc.Size = New System.Drawing.Size(70, 20)
        Me.txtYEticCodFisc.TabIndex = 3
        Me.txtYEticCodFisc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.DimGray
        Me.Label70.Location = New System.Drawing.Point(152, 65)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(70, 13)
        Me.Label70.TabIndex = 35
        Me.Label70.Text = "verticale"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(6, 43)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(60, 13)
        Me.Label71.TabIndex = 36
        Me.Label71.Text = "X"
        '
        'txtXEticCodFisc
        '
        Me.txtXEticCodFisc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtXEticCodFisc.Location = New System.Drawing.Point(78, 40)
        Me.txtXEticCodFisc.Name = "txtXEticCodFisc"
        Me.txtXEticCodFisc.Size = New System.Drawing.Size(70, 20)
        Me.txtXEticCodFisc.TabIndex = 2
        Me.txtXEticCodFisc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.Color.DimGray
        Me.Label72.Location = New System.Drawing.Point(152, 43)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(70, 13)
        Me.Label72.TabIndex = 37
        Me.Label72.Text = "orizzontale"
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.Label100)
        Me.Panel11.Controls.Add(Me.chkVisBordoEticNPagina)
        Me.Panel11.Controls.Add(Me.chkVisEticNPagina)
        Me.Panel11.Controls.Add(Me.Label92)
        Me.Panel11.Controls.Add(Me.txtWidthEticNPagina)
        Me.Panel11.Controls.Add(Me.Label93)
        Me.Panel11.Controls.Add(Me.Label94)
        Me.Panel11.Controls.Add(Me.txtHeightEticNPagina)
        Me.Panel11.Controls.Add(Me.Label95)
        Me.Panel11.Controls.Add(Me.Label96)
        Me.Panel11.Controls.Add(Me.txtYEticNPagina)
        Me.Panel11.Controls.Add(Me.Label97)
        Me.Panel11.Controls.Add(Me.Label98)
        Me.Panel11.Controls.Add(Me.txtXEticNPagina)
        Me.Panel11.Controls.Add(Me.Label99)
        Me.Panel11.Location = New System.Drawing.Point(6, 278)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(236, 132)
        Me.Panel11.TabIndex = 8
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label100.Location = New System.Drawing.Point(4, 3)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(150, 13)
        Me.Label100.TabIndex = 20
        Me.Label100.Text = "Numero Pagina"
        '
        'chkVisBordoEticNPagina
        '
        Me.chkVisBordoEticNPagina.AutoSize = True
        Me.chkVisBordoEticNPagina.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVisBordoEticNPagina.Location = New System.Drawing.Point(118, 19)
        Me.chkVisBordoEticNPagina.Name = "chkVisBordoEticNPagina"
        Me.chkVisBordoEticNPagina.Size = New System.Drawing.Size(60, 17)
        Me.chkVisBordoEticNPagina.TabIndex = 1
        Me.chkVisBordoEticNPagina.Text = "Bordo"
        Me.chkVisBordoEticNPagina.UseVisualStyleBackColor = True
        '
        'chkVisEticNPagina
        '
        Me.chkVisEticNPagina.AutoSize = True
        Me.chkVisEticNPagina.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVisEticNPagina.Location = New System.Drawing.Point(6, 19)
        Me.chkVisEticNPagina.Name = "chkVisEticNPagina"
        Me.chkVisEticNPagina.Size = New System.Drawing.Size(60, 17)
        Me.chkVisEticNPagina.TabIndex = 0
        Me.chkVisEticNPagina.Text = "Visibile"
        Me.chkVisEticNPagina.UseVisualStyleBackColor = True
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.Location = New System.Drawing.Point(6, 87)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(60, 13)
        Me.Label92.TabIndex = 30
        Me.Label92.Text = "Larghezza"
        '
        'txtWidthEticNPagina
        '
        Me.txtWidthEticNPagina.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWidthEticNPagina.Location = New System.Drawing.Point(78, 84)
        Me.txtWidthEticNPagina.Name = "txtWidthEticNPagina"
        Me.txtWidthEticNPagina.Size = New System.Drawing.Size(70, 20)
        Me.txtWidthEticNPagina.TabIndex = 4
        Me.txtWidthEticNPagina.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.ForeColor = System.Drawing.Color.DimGray
        Me.Label93.Location = New System.Drawing.Point(152, 87)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(70, 13)
        Me.Label93.TabIndex = 31
        Me.Label93.Text = "del riquadro"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.Location = New System.Drawing.Point(6, 109)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(60, 13)
        Me.Label94.TabIndex = 32
        Me.Label94.Text = "Altezza"
        '
        'txtHeightEticNPagina
        '
        Me.txtHeightEticNPagina.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHeightEticNPagina.Location = New System.Drawing.Point(78, 106)
        Me.txtHeightEticNPagina.Name = "txtHeightEticNPagina"
        Me.txtHeightEticNPagina.Size = New System.Drawing.Size(70, 20)
        Me.txtHeightEticNPagina.TabIndex = 5
        Me.txtHeightEticNPagina.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.ForeColor = System.Drawing.Color.DimGray
        Me.Label95.Location = New System.Drawing.Point(152, 109)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(70, 13)
        Me.Label95.TabIndex = 33
        Me.Label95.Text = "del riquadro"
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.Location = New System.Drawing.Point(6, 65)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(60, 13)
        Me.Label96.TabIndex = 34
        Me.Label96.Text = "Y"
        '
        'txtYEticNPagina
        '
        Me.txtYEticNPagina.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYEticNPagina.Location = New System.Drawing.Point(78, 62)
        Me.txtYEticNPagina.Name = "txtYEticNPagina"
        Me.txtYEticNPagina.Size = New System.Drawing.Size(70, 20)
        Me.txtYEticNPagina.TabIndex = 3
        Me.txtYEticNPagina.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.ForeColor = System.Drawing.Color.DimGray
        Me.Label97.Location = New System.Drawing.Point(152, 65)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(70, 13)
        Me.Label97.TabIndex = 35
        Me.Label97.Text = "verticale"
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.Location = New System.Drawing.Point(6, 43)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(60, 13)
        Me.Label98.TabIndex = 36
        Me.Label98.Text = "X"
        '
        'txtXEticNPagina
        '
        Me.txtXEticNPagina.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtXEticNPagina.Location = New System.Drawing.Point(78, 40)
        Me.txtXEticNPagina.Name = "txtXEticNPagina"
        Me.txtXEticNPagina.Size = New System.Drawing.Size(70, 20)
        Me.txtXEticNPagina.TabIndex = 2
        Me.txtXEticNPagina.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.ForeColor = System.Drawing.Color.DimGray
        Me.Label99.Location = New System.Drawing.Point(152, 43)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(70, 13)
        Me.Label99.TabIndex = 37
        Me.Label99.Text = "orizzontale"
        '
        'TabPage2
        '
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.txtColCodArt)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.txtDescrizione)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.txtQTa)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.txtUM)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.txtCOdIva)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.txtImporto)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.txtSconto)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.txtPrezzo)
        Me.TabPage2.Controls.Add(Me.Label16)
        Me.TabPage2.Controls.Add(Me.txtXLineaVerticaleDx)
        Me.TabPage2.Controls.Add(Me.Label14)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.txtNumRIghePerPAgina)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.Panel1)
        Me.TabPage2.Controls.Add(Me.Panel2)
        Me.TabPage2.Controls.Add(Me.Panel21)
        Me.TabPage2.Controls.Add(Me.Panel26)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(980, 574)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Corpo del documento"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(10, 10)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(300, 13)
        Me.Label9.TabIndex = 40
        Me.Label9.Text = "Posizione orizzontale (X) delle colonne dei dettagli"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 13)
        Me.Label1.TabIndex = 50
        Me.Label1.Text = "Codice articolo"
        '
        'txtColCodArt
        '
        Me.txtColCodArt.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtColCodArt.Location = New System.Drawing.Point(130, 34)
        Me.txtColCodArt.Name = "txtColCodArt"
        Me.txtColCodArt.Size = New System.Drawing.Size(70, 20)
        Me.txtColCodArt.TabIndex = 0
        Me.txtColCodArt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 63)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 13)
        Me.Label2.TabIndex = 51
        Me.Label2.Text = "Descrizione"
        '
        'txtDescrizione
        '
        Me.txtDescrizione.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrizione.Location = New System.Drawing.Point(130, 60)
        Me.txtDescrizione.Name = "txtDescrizione"
        Me.txtDescrizione.Size = New System.Drawing.Size(70, 20)
        Me.txtDescrizione.TabIndex = 1
        Me.txtDescrizione.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 89)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 13)
        Me.Label3.TabIndex = 52
        Me.Label3.Text = "Quantità"
        '
        'txtQTa
        '
        Me.txtQTa.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQTa.Location = New System.Drawing.Point(130, 86)
        Me.txtQTa.Name = "txtQTa"
        Me.txtQTa.Size = New System.Drawing.Size(70, 20)
        Me.txtQTa.TabIndex = 2
        Me.txtQTa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(10, 115)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 13)
        Me.Label4.TabIndex = 53
        Me.Label4.Text = "Unità di misura"
        '
        'txtUM
        '
        Me.txtUM.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUM.Location = New System.Drawing.Point(130, 112)
        Me.txtUM.Name = "txtUM"
        Me.txtUM.Size = New System.Drawing.Size(70, 20)
        Me.txtUM.TabIndex = 3
        Me.txtUM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(10, 141)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 13)
        Me.Label5.TabIndex = 54
        Me.Label5.Text = "Codice IVA"
        '
        'txtCOdIva
        '
        Me.txtCOdIva.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCOdIva.Location = New System.Drawing.Point(130, 138)
        Me.txtCOdIva.Name = "txtCOdIva"
        Me.txtCOdIva.Size = New System.Drawing.Size(70, 20)
        Me.txtCOdIva.TabIndex = 4
        Me.txtCOdIva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(10, 167)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 13)
        Me.Label6.TabIndex = 55
        Me.Label6.Text = "Importo"
        '
        'txtImporto
        '
        Me.txtImporto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporto.Location = New System.Drawing.Point(130, 164)
        Me.txtImporto.Name = "txtImporto"
        Me.txtImporto.Size = New System.Drawing.Size(70, 20)
        Me.txtImporto.TabIndex = 5
        Me.txtImporto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(10, 193)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(110, 13)
        Me.Label7.TabIndex = 56
        Me.Label7.Text = "Sconto"
        '
        'txtSconto
        '
        Me.txtSconto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSconto.Location = New System.Drawing.Point(130, 190)
        Me.txtSconto.Name = "txtSconto"
        Me.txtSconto.Size = New System.Drawing.Size(70, 20)
        Me.txtSconto.TabIndex = 6
        Me.txtSconto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(10, 219)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 13)
        Me.Label8.TabIndex = 57
        Me.Label8.Text = "Prezzo"
        '
        'txtPrezzo
        '
        Me.txtPrezzo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrezzo.Location = New System.Drawing.Point(130, 216)
        Me.txtPrezzo.Name = "txtPrezzo"
        Me.txtPrezzo.Size = New System.Drawing.Size(70, 20)
        Me.txtPrezzo.TabIndex = 7
        Me.txtPrezzo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(10, 245)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(110, 13)
        Me.Label16.TabIndex = 58
        Me.Label16.Text = "Linea verticale destra"
        '
        'txtXLineaVerticaleDx
        '
        Me.txtXLineaVerticaleDx.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtXLineaVerticaleDx.Location = New System.Drawing.Point(130, 242)
        Me.txtXLineaVerticaleDx.Name = "txtXLineaVerticaleDx"
        Me.txtXLineaVerticaleDx.Size = New System.Drawing.Size(70, 20)
        Me.txtXLineaVerticaleDx.TabIndex = 8
        Me.txtXLineaVerticaleDx.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.DimGray
        Me.Label14.Location = New System.Drawing.Point(206, 245)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(70, 13)
        Me.Label14.TabIndex = 59
        Me.Label14.Text = "orizzontale"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(10, 290)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(200, 13)
        Me.Label10.TabIndex = 60
        Me.Label10.Text = "Righe di dettaglio per pagina"
        '
        'txtNumRIghePerPAgina
        '
        Me.txtNumRIghePerPAgina.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumRIghePerPAgina.Location = New System.Drawing.Point(210, 287)
        Me.txtNumRIghePerPAgina.Name = "txtNumRIghePerPAgina"
        Me.txtNumRIghePerPAgina.Size = New System.Drawing.Size(50, 20)
        Me.txtNumRIghePerPAgina.TabIndex = 9
        Me.txtNumRIghePerPAgina.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.DimGray
        Me.Label11.Location = New System.Drawing.Point(266, 290)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 13)
        Me.Label11.TabIndex = 61
        Me.Label11.Text = "righe"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.DimGray
        Me.Label12.Location = New System.Drawing.Point(10, 320)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(300, 13)
        Me.Label12.TabIndex = 62
        Me.Label12.Text = "Le posizioni si misurano dal bordo sinistro"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.DimGray
        Me.Label13.Location = New System.Drawing.Point(10, 340)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(300, 13)
        Me.Label13.TabIndex = 63
        Me.Label13.Text = "e dal bordo superiore del foglio."
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.txtAggSottraiXPos)
        Me.Panel1.Controls.Add(Me.btnAddX)
        Me.Panel1.Controls.Add(Me.btnMenoX)
        Me.Panel1.Location = New System.Drawing.Point(340, 34)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(300, 90)
        Me.Panel1.TabIndex = 10
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(6, 6)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(280, 13)
        Me.Label15.TabIndex = 3
        Me.Label15.Text = "Sposta tutte le colonne di:"
        '
        'txtAggSottraiXPos
        '
        Me.txtAggSottraiXPos.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAggSottraiXPos.Location = New System.Drawing.Point(6, 28)
        Me.txtAggSottraiXPos.Name = "txtAggSottraiXPos"
        Me.txtAggSottraiXPos.Size = New System.Drawing.Size(70, 20)
        Me.txtAggSottraiXPos.TabIndex = 0
        Me.txtAggSottraiXPos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnAddX
        '
        Me.btnAddX.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddX.Location = New System.Drawing.Point(84, 24)
        Me.btnAddX.Name = "btnAddX"
        Me.btnAddX.Size = New System.Drawing.Size(90, 28)
        Me.btnAddX.TabIndex = 1
        Me.btnAddX.Text = "+ Aggiungi"
        Me.btnAddX.UseVisualStyleBackColor = True
        '
        'btnMenoX
        '
        Me.btnMenoX.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMenoX.Location = New System.Drawing.Point(180, 24)
        Me.btnMenoX.Name = "btnMenoX"
        Me.btnMenoX.Size = New System.Drawing.Size(90, 28)
        Me.btnMenoX.TabIndex = 2
        Me.btnMenoX.Text = "- Sottrai"
        Me.btnMenoX.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.txtYDettagli)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.chkVisIntestazioniColonne)
        Me.Panel2.Controls.Add(Me.chkVisBordoRigheColonne)
        Me.Panel2.Location = New System.Drawing.Point(340, 134)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(300, 110)
        Me.Panel2.TabIndex = 11
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(6, 6)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(280, 13)
        Me.Label19.TabIndex = 4
        Me.Label19.Text = "Inizio dei dettagli"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(6, 31)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(60, 13)
        Me.Label18.TabIndex = 5
        Me.Label18.Text = "Y"
        '
        'txtYDettagli
        '
        Me.txtYDettagli.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYDettagli.Location = New System.Drawing.Point(78, 28)
        Me.txtYDettagli.Name = "txtYDettagli"
        Me.txtYDettagli.Size = New System.Drawing.Size(70, 20)
        Me.txtYDettagli.TabIndex = 0
        Me.txtYDettagli.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.DimGray
        Me.Label17.Location = New System.Drawing.Point(152, 31)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(70, 13)
        Me.Label17.TabIndex = 6
        Me.Label17.Text = "verticale"
        '
        'chkVisIntestazioniColonne
        '
        Me.chkVisIntestazioniColonne.AutoSize = True
        Me.chkVisIntestazioniColonne.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVisIntestazioniColonne.Location = New System.Drawing.Point(6, 60)
        Me.chkVisIntestazioniColonne.Name = "chkVisIntestazioniColonne"
        Me.chkVisIntestazioniColonne.Size = New System.Drawing.Size(200, 17)
        Me.chkVisIntestazioniColonne.TabIndex = 1
        Me.chkVisIntestazioniColonne.Text = "Stampa intestazioni colonne"
        Me.chkVisIntestazioniColonne.UseVisualStyleBackColor = True
        '
        'chkVisBordoRigheColonne
        '
        Me.chkVisBordoRigheColonne.AutoSize = True
        Me.chkVisBordoRigheColonne.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVisBordoRigheColonne.Location = New System.Drawing.Point(6, 82)
        Me.chkVisBordoRigheColonne.Name = "chkVisBordoRigheColonne"
        Me.chkVisBordoRigheColonne.Size = New System.Drawing.Size(200, 17)
        Me.chkVisBordoRigheColonne.TabIndex = 2
        Me.chkVisBordoRigheColonne.Text = "Bordo righe e colonne"
        Me.chkVisBordoRigheColonne.UseVisualStyleBackColor = True
        '
        'Panel21
        '
        Me.Panel21.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel21.Controls.Add(Me.Label186)
        Me.Panel21.Controls.Add(Me.Label184)
        Me.Panel21.Controls.Add(Me.txtYDettagliFinale)
        Me.Panel21.Controls.Add(Me.Label185)
        Me.Panel21.Location = New System.Drawing.Point(340, 254)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(300, 60)
        Me.Panel21.TabIndex = 12
        '
        'Label186
        '
        Me.Label186.AutoSize = True
        Me.Label186.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label186.Location = New System.Drawing.Point(6, 6)
        Me.Label186.Name = "Label186"
        Me.Label186.Size = New System.Drawing.Size(280, 13)
        Me.Label186.TabIndex = 3
        Me.Label186.Text = "Fine dei dettagli (ultima pagina)"
        '
        'Label184
        '
        Me.Label184.AutoSize = True
        Me.Label184.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label184.Location = New System.Drawing.Point(6, 31)
        Me.Label184.Name = "Label184"
        Me.Label184.Size = New System.Drawing.Size(60, 13)
        Me.Label184.TabIndex = 4
        Me.Label184.Text = "Y"
        '
        'txtYDettagliFinale
        '
        Me.txtYDettagliFinale.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYDettagliFinale.Location = New System.Drawing.Point(78, 28)
        Me.txtYDettagliFinale.Name = "txtYDettagliFinale"
        Me.txtYDettagliFinale.Size = New System.Drawing.Size(70, 20)
        Me.txtYDettagliFinale.TabIndex = 0
        Me.txtYDettagliFinale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label185
        '
        Me.Label185.AutoSize = True
        Me.Label185.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label185.ForeColor = System.Drawing.Color.DimGray
        Me.Label185.Location = New System.Drawing.Point(152, 31)
        Me.Label185.Name = "Label185"
        Me.Label185.Size = New System.Drawing.Size(70, 13)
        Me.Label185.TabIndex = 5
        Me.Label185.Text = "verticale"
        '
        'Panel26
        '
        Me.Panel26.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel26.Controls.Add(Me.Label225)
        Me.Panel26.Controls.Add(Me.Label223)
        Me.Panel26.Controls.Add(Me.txtposYPagineSucc)
        Me.Panel26.Controls.Add(Me.Label224)
        Me.Panel26.Controls.Add(Me.Label232)
        Me.Panel26.Location = New System.Drawing.Point(340, 324)
        Me.Panel26.Name = "Panel26"
        Me.Panel26.Size = New System.Drawing.Size(300, 80)
        Me.Panel26.TabIndex = 13
        '
        'Label225
        '
        Me.Label225.AutoSize = True
        Me.Label225.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label225.Location = New System.Drawing.Point(6, 6)
        Me.Label225.Name = "Label225"
        Me.Label225.Size = New System.Drawing.Size(280, 13)
        Me.Label225.TabIndex = 3
        Me.Label225.Text = "Pagine successive alla prima"
        '
        'Label223
        '
        Me.Label223.AutoSize = True
        Me.Label223.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label223.Location = New System.Drawing.Point(6, 31)
        Me.Label223.Name = "Label223"
        Me.Label223.Size = New System.Drawing.Size(60, 13)
        Me.Label223.TabIndex = 4
        Me.Label223.Text = "Y inizio"
        '
        'txtposYPagineSucc
        '
        Me.txtposYPagineSucc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtposYPagineSucc.Location = New System.Drawing.Point(78, 28)
        Me.txtposYPagineSucc.Name = "txtposYPagineSucc"
        Me.txtposYPagineSucc.Size = New System.Drawing.Size(70, 20)
        Me.txtposYPagineSucc.TabIndex = 0
        Me.txtposYPagineSucc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label224
        '
        Me.Label224.AutoSize = True
        Me.Label224.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label224.Location = New System.Drawing.Point(152, 31)
        Me.Label224.Name = "Label224"
        Me.Label224.Size = New System.Drawing.Size(70, 13)
        Me.Label224.TabIndex = 5
        Me.Label224.Text = "verticale"
        '
        'Label232
        '
        Me.Label232.AutoSize = True
        Me.Label232.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label232.ForeColor = System.Drawing.Color.DimGray
        Me.Label232.Location = New System.Drawing.Point(6, 56)
        Me.Label232.Name = "Label232"
        Me.Label232.Size = New System.Drawing.Size(280, 13)
        Me.Label232.TabIndex = 6
        Me.Label232.Text = "(posizione dei dettagli dalla seconda pagina)"
        '
        'TabPage3
        '
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.Panel12)
        Me.TabPage3.Controls.Add(Me.Panel13)
        Me.TabPage3.Controls.Add(Me.Panel17)
        Me.TabPage3.Controls.Add(Me.Panel18)
        Me.TabPage3.Controls.Add(Me.Panel19)
        Me.TabPage3.Controls.Add(Me.Panel16)
        Me.TabPage3.Controls.Add(Me.Panel15)
        Me.TabPage3.Controls.Add(Me.Panel14)
        Me.TabPage3.Controls.Add(Me.Panel20)
        Me.TabPage3.Controls.Add(Me.Panel23)
        Me.TabPage3.Controls.Add(Me.Panel22)
        Me.TabPage3.Controls.Add(Me.Panel24)
        Me.TabPage3.Controls.Add(Me.Panel25)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(980, 574)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Piede e riepiloghi"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Controls.Add(Me.Label109)
        Me.Panel12.Controls.Add(Me.chkVisBordoEticDescrPag)
        Me.Panel12.Controls.Add(Me.chkVisEticDescrPag)
        Me.Panel12.Controls.Add(Me.Label101)
        Me.Panel12.Controls.Add(Me.txtWidthEticDescrPag)
        Me.Panel12.Controls.Add(Me.Label102)
        Me.Panel12.Controls.Add(Me.Label103)
        Me.Panel12.Controls.Add(Me.txtHeightEticDescrPag)
        Me.Panel12.Controls.Add(Me.Label104)
        Me.Panel12.Controls.Add(Me.Label105)
        Me.Panel12.Controls.Add(Me.txtYEticDescrPag)
        Me.Panel12.Controls.Add(Me.Label106)
        Me.Panel12.Controls.Add(Me.Label107)
        Me.Panel12.Controls.Add(Me.txtXEticDescrPag)
        Me.Panel12.Controls.Add(Me.Label108)
        Me.Panel12.Location = New System.Drawing.Point(6, 6)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(236, 132)
        Me.Panel12.TabIndex = 0
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label109.Location = New System.Drawing.Point(4, 3)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(150, 13)
        Me.Label109.TabIndex = 20
        Me.Label109.Text = "Descrizione Pagamento"
        '
        'chkVisBordoEticDescrPag
        '
        Me.chkVisBordoEticDescrPag.AutoSize = True
        Me.chkVisBordoEticDescrPag.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVisBordoEticDescrPag.Location = New System.Drawing.Point(118, 19)
        Me.chkVisBordoEticDescrPag.Name = "chkVisBordoEticDescrPag"
        Me.chkVisBordoEticDescrPag.Size = New System.Drawing.Size(60, 17)
        Me.chkVisBordoEticDescrPag.TabIndex = 1
        Me.chkVisBordoEticDescrPag.Text = "Bordo"
        Me.chkVisBordoEticDescrPag.UseVisualStyleBackColor = True
        '
        'chkVisEticDescrPag
        '
        Me.chkVisEticDescrPag.AutoSize = True
        Me.chkVisEticDescrPag.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVisEticDescrPag.Location = New System.Drawing.Point(6, 19)
        Me.chkVisEticDescrPag.Name = "chkVisEticDescrPag"
        Me.chkVisEticDescrPag.Size = New System.Drawing.Size(60, 17)
        Me.chkVisEticDescrPag.TabIndex = 0
        Me.chkVisEticDescrPag.Text = "Visibile"
        Me.chkVisEticDescrPag.UseVisualStyleBackColor = True
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.Location = New System.Drawing.Point(6, 87)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(60, 13)
        Me.Label101.TabIndex = 30
        Me.Label101.Text = "Larghezza"
        '
        'txtWidthEticDescrPag
        '
        Me.txtWidthEticDescrPag.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWidthEticDescrPag.Location = New System.Drawing.Point(78, 84)
        Me.txtWidthEticDescrPag.Name = "txtWidthEticDescrPag"
        Me.txtWidthEticDescrPag.Size = New System.Drawing.Size(70, 20)
        Me.txtWidthEticDescrPag.TabIndex = 4
        Me.txtWidthEticDescrPag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label102.ForeColor = System.Drawing.Color.DimGray
        Me.Label102.Location = New System.Drawing.Point(152, 87)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(70, 13)
        Me.Label102.TabIndex = 31
        Me.Label102.Text = "del riquadro"
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label103.Location = New System.Drawing.Point(6, 109)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(60, 13)
        Me.Label103.TabIndex = 32
        Me.Label103.Text = "Altezza"
        '
        'txtHeightEticDescrPag
        '
        Me.txtHeightEticDescrPag.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHeightEticDescrPag.Location = New System.Drawing.Point(78, 106)
        Me.txtHeightEticDescrPag.Name = "txtHeightEticDescrPag"
        Me.txtHeightEticDescrPag.Size = New System.Drawing.Size(70, 20)
        Me.txtHeightEticDescrPag.TabIndex = 5
        Me.txtHeightEticDescrPag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label104.ForeColor = System.Drawing.Color.DimGray
        Me.Label104.Location = New System.Drawing.Point(152, 109)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(70, 13)
        Me.Label104.TabIndex = 33
        Me.Label104.Text = "del riquadro"
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label105.Location = New System.Drawing.Point(6, 65)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(60, 13)
        Me.Label105.TabIndex = 34
        Me.Label105.Text = "Y"
        '
        'txtYEticDescrPag
        '
        Me.txtYEticDescrPag.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYEticDescrPag.Location = New System.Drawing.Point(78, 62)
        Me.txtYEticDescrPag.Name = "txtYEticDescrPag"
        Me.txtYEticDescrPag.Size = New System.Drawing.Size(70, 20)
        Me.txtYEticDescrPag.TabIndex = 3
        Me.txtYEticDescrPag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label106.ForeColor = System.Drawing.Color.DimGray
        Me.Label106.Location = New System.Drawing.Point(152, 65)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(70, 13)
        Me.Label106.TabIndex = 35
        Me.Label106.Text = "verticale"
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.Location = New System.Drawing.Point(6, 43)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(60, 13)
        Me.Label107.TabIndex = 36
        Me.Label107.Text = "X"
        '
        'txtXEticDescrPag
        '
        Me.txtXEticDescrPag.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtXEticDescrPag.Location = New System.Drawing.Point(78, 40)
        Me.txtXEticDescrPag.Name = "txtXEticDescrPag"
        Me.txtXEticDescrPag.Size = New System.Drawing.Size(70, 20)
        Me.txtXEticDescrPag.TabIndex = 2
        Me.txtXEticDescrPag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.ForeColor = System.Drawing.Color.DimGray
        Me.Label108.Location = New System.Drawing.Point(152, 43)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(70, 13)
        Me.Label108.TabIndex = 37
        Me.Label108.Text = "orizzontale"
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Controls.Add(Me.Label118)
        Me.Panel13.Controls.Add(Me.chkVisBordoEticBanca)
        Me.Panel13.Controls.Add(Me.chkVisEticBanca)
        Me.Panel13.Controls.Add(Me.Label110)
        Me.Panel13.Controls.Add(Me.txtWidthEticBanca)
        Me.Panel13.Controls.Add(Me.Label111)
        Me.Panel13.Controls.Add(Me.Label112)
        Me.Panel13.Controls.Add(Me.txtHeightEticBanca)
        Me.Panel13.Controls.Add(Me.Label113)
        Me.Panel13.Controls.Add(Me.Label114)
        Me.Panel13.Controls.Add(Me.txtYEticBanca)
        Me.Panel13.Controls.Add(Me.Label115)
        Me.Panel13.Controls.Add(Me.Label116)
        Me.Panel13.Controls.Add(Me.txtXEticBanca)
        Me.Panel13.Controls.Add(Me.Label117)
        Me.Panel13.Location = New System.Drawing.Point(246, 6)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(236, 132)
        Me.Panel13.TabIndex = 1
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label118.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label118.Location = New System.Drawing.Point(4, 3)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(150, 13)
        Me.Label118.TabIndex = 20
        Me.Label118.Text = "Banca d'appoggio"
        '
        'chkVisBordoEticBanca
        '
        Me.chkVisBordoEticBanca.AutoSize = True
        Me.chkVisBordoEticBanca.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVisBordoEticBanca.Location = New System.Drawing.Point(118, 19)
        Me.chkVisBordoEticBanca.Name = "chkVisBordoEticBanca"
        Me.chkVisBordoEticBanca.Size = New System.Drawing.Size(60, 17)
        Me.chkVisBordoEticBanca.TabIndex = 1
        Me.chkVisBordoEticBanca.Text = "Bordo"
        Me.chkVisBordoEticBanca.UseVisualStyleBackColor = True
        '
        'chkVisEticBanca
        '
        Me.chkVisEticBanca.AutoSize = True
        Me.chkVisEticBanca.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVisEticBanca.Location = New System.Drawing.Point(6, 19)
        Me.chkVisEticBanca.Name = "chkVisEticBanca"
        Me.chkVisEticBanca.Size = New System.Drawing.Size(60, 17)
        Me.chkVisEticBanca.TabIndex = 0
        Me.chkVisEticBanca.Text = "Visibile"
        Me.chkVisEticBanca.UseVisualStyleBackColor = True
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.Location = New System.Drawing.Point(6, 87)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(60, 13)
        Me.Label110.TabIndex = 30
        Me.Label110.Text = "Larghezza"
        '
        'txtWidthEticBanca
        '
        Me.txtWidthEticBanca.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWidthEticBanca.Location = New System.Drawing.Point(78, 84)
        Me.txtWidthEticBanca.Name = "txtWidthEticBanca"
        Me.txtWidthEticBanca.Size = New System.Drawing.Size(70, 20)
        Me.txtWidthEticBanca.TabIndex = 4
        Me.txtWidthEticBanca.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label111.ForeColor = System.Drawing.Color.DimGray
        Me.Label111.Location = New System.Drawing.Point(152, 87)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(70, 13)
        Me.Label111.TabIndex = 31
        Me.Label111.Text = "del riquadro"
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label112.Location = New System.Drawing.Point(6, 109)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(60, 13)
        Me.Label112.TabIndex = 32
        Me.Label112.Text = "Altezza"
        '
        'txtHeightEticBanca
        '
        Me.txtHeightEticBanca.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHeightEticBanca.Location = New System.Drawing.Point(78, 106)
        Me.txtHeightEticBanca.Name = "txtHeightEticBanca"
        Me.txtHeightEticBanca.Size = New System.Drawing.Size(70, 20)
        Me.txtHeightEticBanca.TabIndex = 5
        Me.txtHeightEticBanca.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label113.ForeColor = System.Drawing.Color.DimGray
        Me.Label113.Location = New System.Drawing.Point(152, 109)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(70, 13)
        Me.Label113.TabIndex = 33
        Me.Label113.Text = "del riquadro"
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label114.Location = New System.Drawing.Point(6, 65)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(60, 13)
        Me.Label114.TabIndex = 34
        Me.Label114.Text = "Y"
        '
        'txtYEticBanca
        '
        Me.txtYEticBanca.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYEticBanca.Location = New System.Drawing.Point(78, 62)
        Me.txtYEticBanca.Name = "txtYEticBanca"
        Me.txtYEticBanca.Size = New System.Drawing.Size(70, 20)
        Me.txtYEticBanca.TabIndex = 3
        Me.txtYEticBanca.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label115.ForeColor = System.Drawing.Color.DimGray
        Me.Label115.Location = New System.Drawing.Point(152, 65)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(70, 13)
        Me.Label115.TabIndex = 35
        Me.Label115.Text = "verticale"
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label116.Location = New System.Drawing.Point(6, 43)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(60, 13)
        Me.Label116.TabIndex = 36
        Me.Label116.Text = "X"
        '
        'txtXEticBanca
        '
        Me.txtXEticBanca.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtXEticBanca.Location = New System.Drawing.Point(78, 40)
        Me.txtXEticBanca.Name = "txtXEticBanca"
        Me.txtXEticBanca.Size = New System.Drawing.Size(70, 20)
        Me.txtXEticBanca.TabIndex = 2
        Me.txtXEticBanca.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label117.ForeColor = System.Drawing.Color.DimGray
        Me.Label117.Location = New System.Drawing.Point(152, 43)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(70, 13)
        Me.Label117.TabIndex = 37
        Me.Label117.Text = "orizzontale"
        '
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel17.Controls.Add(Me.Label156)
        Me.Panel17.Controls.Add(Me.chkVisBordoTotMerce)
        Me.Panel17.Controls.Add(Me.chkEticTotMerceVisibile)
        Me.Panel17.Controls.Add(Me.Label148)
        Me.Panel17.Controls.Add(Me.txtWidthEticTotMerce)
        Me.Panel17.Controls.Add(Me.Label149)
        Me.Panel17.Controls.Add(Me.Label150)
        Me.Panel17.Controls.Add(Me.txtHeightEticTotMerce)
        Me.Panel17.Controls.Add(Me.Label151)
        Me.Panel17.Controls.Add(Me.Label152)
        Me.Panel17.Controls.Add(Me.txtYEticTotMerce)
        Me.Panel17.Controls.Add(Me.Label153)
        Me.Panel17.Controls.Add(Me.Label154)
        Me.Panel17.Controls.Add(Me.txtXEticTotMerce)
        Me.Panel17.Controls.Add(Me.Label155)
        Me.Panel17.Location = New System.Drawing.Point(486, 6)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(236, 132)
        Me.Panel17.TabIndex = 2
        '
        'Label156
        '
        Me.Label156.AutoSize = True
        Me.Label156.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label156.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label156.Location = New System.Drawing.Point(4, 3)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(150, 13)
        Me.Label156.TabIndex = 20
        Me.Label156.Text = "Totale Merce"
        '
        'chkVisBordoTotMerce
        '
        Me.chkVisBordoTotMerce.AutoSize = True
        Me.chkVisBordoTotMerce.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVisBordoTotMerce.Location = New System.Drawing.Point(118, 19)
        Me.chkVisBordoTotMerce.Name = "chkVisBordoTotMerce"
        Me.chkVisBordoTotMerce.Size = New System.Drawing.Size(60, 17)
        Me.chkVisBordoTotMerce.TabIndex = 1
        Me.chkVisBordoTotMerce.Text = "Bordo"
        Me.chkVisBordoTotMerce.UseVisualStyleBackColor = True
        '
        'chkEticTotMerceVisibile
        '
        Me.chkEticTotMerceVisibile.AutoSize = True
        Me.chkEticTotMerceVisibile.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEticTotMerceVisibile.Location = New System.Drawing.Point(6, 19)
        Me.chkEticTotMerceVisibile.Name = "chkEticTotMerceVisibile"
        Me.chkEticTotMerceVisibile.Size = New System.Drawing.Size(60, 17)
        Me.chkEticTotMerceVisibile.TabIndex = 0
        Me.chkEticTotMerceVisibile.Text = "Visibile"
        Me.chkEticTotMerceVisibile.UseVisualStyleBackColor = True
        '
        'Label148
        '
        Me.Label148.AutoSize = True
        Me.Label148.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label148.Location = New System.Drawing.Point(6, 87)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(60, 13)
        Me.Label148.TabIndex = 30
        Me.Label148.Text = "Larghezza"
        '
        'txtWidthEticTotMerce
        '
        Me.txtWidthEticTotMerce.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWidthEticTotMerce.Location = New System.Drawing.Point(78, 84)
        Me.txtWidthEticTotMerce.Name = "txtWidthEticTotMerce"
        Me.txtWidthEticTotMerce.Size = New System.Drawing.Size(70, 20)
        Me.txtWidthEticTotMerce.TabIndex = 4
        Me.txtWidthEticTotMerce.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label149
        '
        Me.Label149.AutoSize = True
        Me.Label149.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label149.ForeColor = System.Drawing.Color.DimGray
        Me.Label149.Location = New System.Drawing.Point(152, 87)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(70, 13)
        Me.Label149.TabIndex = 31
        Me.Label149.Text = "del riquadro"
        '
        'Label150
        '
        Me.Label150.AutoSize = True
        Me.Label150.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label150.Location = New System.Drawing.Point(6, 109)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(60, 13)
        Me.Label150.TabIndex = 32
        Me.Label150.Text = "Altezza"
        '
        'txtHeightEticTotMerce
        '
        Me.txtHeightEticTotMerce.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHeightEticTotMerce.Location = New System.Drawing.Point(78, 106)
        Me.txtHeightEticTotMerce.Name = "txtHeightEticTotMerce"
        Me.txtHeightEticTotMerce.Size = New System.Drawing.Size(70, 20)
        Me.txtHeightEticTotMerce.TabIndex = 5
        Me.txtHeightEticTotMerce.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label151
        '
        Me.Label151.AutoSize = True
        Me.Label151.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label151.ForeColor = System.Drawing.Color.DimGray
        Me.Label151.Location = New System.Drawing.Point(152, 109)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(70, 13)
        Me.Label151.TabIndex = 33
        Me.Label151.Text = "del riquadro"
        '
        'Label152
        '
        Me.Label152.AutoSize = True
        Me.Label152.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label152.Location = New System.Drawing.Point(6, 65)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(60, 13)
        Me.Label152.TabIndex = 34
        Me.Label152.Text = "Y"
        '
        'txtYEticTotMerce
        '
        Me.txtYEticTotMerce.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYEticTotMerce.Location = New System.Drawing.Point(78, 62)
        Me.txtYEticTotMerce.Name = "txtYEticTotMerce"
        Me.txtYEticTotMerce.Size = New System.Drawing.Size(70, 20)
        Me.txtYEticTotMerce.TabIndex = 3
        Me.txtYEticTotMerce.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label153
        '
        Me.Label153.AutoSize = True
        Me.Label153.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label153.ForeColor = System.Drawing.Color.DimGray
        Me.Label153.Location = New System.Drawing.Point(152, 65)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(70, 13)
        Me.Label153.TabIndex = 35
        Me.Label153.Text = "verticale"
        '
        'Label154
        '
        Me.Label154.AutoSize = True
        Me.Label154.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label154.Location = New System.Drawing.Point(6, 43)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(60, 13)
        Me.Label154.TabIndex = 36
        Me.Label154.Text = "X"
        '
        'txtXEticTotMerce
        '
        Me.txtXEticTotMerce.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtXEticTotMerce.Location = New System.Drawing.Point(78, 40)
        Me.txtXEticTotMerce.Name = "txtXEticTotMerce"
        Me.txtXEticTotMerce.Size = New System.Drawing.Size(70, 20)
        Me.txtXEticTotMerce.TabIndex = 2
        Me.txtXEticTotMerce.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label155
        '
        Me.Label155.AutoSize = True
        Me.Label155.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label155.ForeColor = System.Drawing.Color.DimGray
        Me.Label155.Location = New System.Drawing.Point(152, 43)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(70, 13)
        Me.Label155.TabIndex = 37
        Me.Label155.Text = "orizzontale"
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel18.Controls.Add(Me.Label165)
        Me.Panel18.Controls.Add(Me.chkVisBordoTotSconto)
        Me.Panel18.Controls.Add(Me.chkEticTotScontoVisibile)
        Me.Panel18.Controls.Add(Me.Label157)
        Me.Panel18.Controls.Add(Me.txtWidthEticTotSconto)
        Me.Panel18.Controls.Add(Me.Label158)
        Me.Panel18.Controls.Add(Me.Label159)
        Me.Panel18.Controls.Add(Me.txtHeightEticTotSconto)
        Me.Panel18.Controls.Add(Me.Label160)
        Me.Panel18.Controls.Add(Me.Label161)
        Me.Panel18.Controls.Add(Me.txtYEticTotSconto)
        Me.Panel18.Controls.Add(Me.Label162)
        Me.Panel18.Controls.Add(Me.Label163)
        Me.Panel18.Controls.Add(Me.txtXEticTotSconto)
        Me.Panel18.Controls.Add(Me.Label164)
        Me.Panel18.Location = New System.Drawing.Point(726, 6)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(236, 132)
        Me.Panel18.TabIndex = 3
        '
        'Label165
        '
        Me.Label165.AutoSize = True
        Me.Label165.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label165.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label165.Location = New System.Drawing.Point(4, 3)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(150, 13)
        Me.Label165.TabIndex = 20
        Me.Label165.Text = "Totale Sconto"
        '
        'chkVisBordoTotSconto
        '
        Me.chkVisBordoTotSconto.AutoSize = True
        Me.chkVisBordoTotSconto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVisBordoTotSconto.Location = New System.Drawing.Point(118, 19)
        Me.chkVisBordoTotSconto.Name = "chkVisBordoTotSconto"
        Me.chkVisBordoTotSconto.Size = New System.Drawing.Size(60, 17)
        Me.chkVisBordoTotSconto.TabIndex = 1
        Me.chkVisBordoTotSconto.Text = "Bordo"
        Me.chkVisBordoTotSconto.UseVisualStyleBackColor = True
        '
        'chkEticTotScontoVisibile
        '
        Me.chkEticTotScontoVisibile.AutoSize = True
        Me.chkEticTotScontoVisibile.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEticTotScontoVisibile.Location = New System.Drawing.Point(6, 19)
        Me.chkEticTotScontoVisibile.Name = "chkEticTotScontoVisibile"
        Me.chkEticTotScontoVisibile.Size = New System.Drawing.Size(60, 17)
        Me.chkEticTotScontoVisibile.TabIndex = 0
        Me.chkEticTotScontoVisibile.Text = "Visibile"
        Me.chkEticTotScontoVisibile.UseVisualStyleBackColor = True
        '
        'Label157
        '
        Me.Label157.AutoSize = True
        Me.Label157.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label157.Location = New System.Drawing.Point(6, 87)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(60, 13)
        Me.Label157.TabIndex = 30
        Me.Label157.Text = "Larghezza"
        '
        'txtWidthEticTotSconto
        '
        Me.txtWidthEticTotSconto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWidthEticTotSconto.Location = New System.Drawing.Point(78, 84)
        Me.txtWidthEticTotSconto.Name = "txtWidthEticTotSconto"
        Me.txtWidthEticTotSconto.Size = New System.Drawing.Size(70, 20)
        Me.txtWidthEticTotSconto.TabIndex = 4
        Me.txtWidthEticTotSconto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label158
        '
        Me.Label158.AutoSize = True
        Me.Label158.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label158.ForeColor = System.Drawing.Color.DimGray
        Me.Label158.Location = New System.Drawing.Point(152, 87)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(70, 13)
        Me.Label158.TabIndex = 31
        Me.Label158.Text = "del riquadro"
        '
        'Label159
        '
        Me.Label159.AutoSize = True
        Me.Label159.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label159.Location = New System.Drawing.Point(6, 109)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(60, 13)
        Me.Label159.TabIndex = 32
        Me.Label159.Text = "Altezza"
        '
        'txtHeightEticTotSconto
        '
        Me.txtHeightEticTotSconto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHeightEticTotSconto.Location = New System.Drawing.Point(78, 106)
        Me.txtHeightEticTotSconto.Name = "txtHeightEticTotSconto"
        Me.txtHeightEticTotSconto.Size = New System.Drawing.Size(70, 20)
        Me.txtHeightEticTotSconto.TabIndex = 5
        Me.txtHeightEticTotSconto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label160
        '
        Me.Label160.AutoSize = True
        Me.Label160.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label160.ForeColor = System.Drawing.Color.DimGray
        Me.Label160.Location = New System.Drawing.Point(152, 109)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(70, 13)
        Me.Label160.TabIndex = 33
        Me.Label160.Text = "del riquadro"
        '
        'Label161
        '
        Me.Label161.AutoSize = True
        Me.Label161.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label161.Location = New System.Drawing.Point(6, 65)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(60, 13)
        Me.Label161.TabIndex = 34
        Me.Label161.Text = "Y"
        '
        'txtYEticTotSconto
        '
        Me.txtYEticTotSconto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYEticTotSconto.Location = New System.Drawing.Point(78, 62)
        Me.txtYEticTotSconto.Name = "txtYEticTotSconto"
        Me.txtYEticTotSconto.Size = New System.Drawing.Size(70, 20)
        Me.txtYEticTotSconto.TabIndex = 3
        Me.txtYEticTotSconto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label162
        '
        Me.Label162.AutoSize = True
        Me.Label162.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label162.ForeColor = System.Drawing.Color.DimGray
        Me.Label162.Location = New System.Drawing.Point(152, 65)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(70, 13)
        Me.Label162.TabIndex = 35
        Me.Label162.Text = "verticale"
        '
        'Label163
        '
        Me.Label163.AutoSize = True
        Me.Label163.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label163.Location = New System.Drawing.Point(6, 43)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(60, 13)
        Me.Label163.TabIndex = 36
        Me.Label163.Text = "X"
        '
        'txtXEticTotSconto
        '
        Me.txtXEticTotSconto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtXEticTotSconto.Location = New System.Drawing.Point(78, 40)
        Me.txtXEticTotSconto.Name = "txtXEticTotSconto"
        Me.txtXEticTotSconto.Size = New System.Drawing.Size(70, 20)
        Me.txtXEticTotSconto.TabIndex = 2
        Me.txtXEticTotSconto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label164
        '
        Me.Label164.AutoSize = True
        Me.Label164.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label164.ForeColor = System.Drawing.Color.DimGray
        Me.Label164.Location = New System.Drawing.Point(152, 43)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(70, 13)
        Me.Label164.TabIndex = 37
        Me.Label164.Text = "orizzontale"
        '
        'Panel19
        '
        Me.Panel19.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel19.Controls.Add(Me.Label174)
        Me.Panel19.Controls.Add(Me.chkVisBordoNettoMerce)
        Me.Panel19.Controls.Add(Me.chkEticNettoMerceVisibile)
        Me.Panel19.Controls.Add(Me.Label166)
        Me.Panel19.Controls.Add(Me.txtWidthEticNettoMerce)
        Me.Panel19.Controls.Add(Me.Label167)
        Me.Panel19.Controls.Add(Me.Label168)
        Me.Panel19.Controls.Add(Me.txtHeightEticNettoMerce)
        Me.Panel19.Controls.Add(Me.Label169)
        Me.Panel19.Controls.Add(Me.Label170)
        Me.Panel19.Controls.Add(Me.txtYEticNettoMerce)
        Me.Panel19.Controls.Add(Me.Label171)
        Me.Panel19.Controls.Add(Me.Label172)
        Me.Panel19.Controls.Add(Me.txtXEticNettoMerce)
        Me.Panel19.Controls.Add(Me.Label173)
        Me.Panel19.Location = New System.Drawing.Point(6, 142)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(236, 132)
        Me.Panel19.TabIndex = 4
        '
        'Label174
        '
        Me.Label174.AutoSize = True
        Me.Label174.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label174.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label174.Location = New System.Drawing.Point(4, 3)
        Me.Label174.Name = "Label174"
        Me.Label174.Size = New System.Drawing.Size(150, 13)
        Me.Label174.TabIndex = 20
        Me.Label174.Text = "Netto Merce"
        '
        'chkVisBordoNettoMerce
        '
        Me.chkVisBordoNettoMerce.AutoSize = True
        Me.chkVisBordoNettoMerce.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVisBordoNettoMerce.Location = New System.Drawing.Point(118, 19)
        Me.chkVisBordoNettoMerce.Name = "chkVisBordoNettoMerce"
        Me.chkVisBordoNettoMerce.Size = New System.Drawing.Size(60, 17)
        Me.chkVisBordoNettoMerce.TabIndex = 1
        Me.chkVisBordoNettoMerce.Text = "Bordo"
        Me.chkVisBordoNettoMerce.UseVisualStyleBackColor = True
        '
        'chkEticNettoMerceVisibile
        '
        Me.chkEticNettoMerceVisibile.AutoSize = True
        Me.chkEticNettoMerceVisibile.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEticNettoMerceVisibile.Location = New System.Drawing.Point(6, 19)
        Me.chkEticNettoMerceVisibile.Name = "chkEticNettoMerceVisibile"
        Me.chkEticNettoMerceVisibile.Size = New System.Drawing.Size(60, 17)
        Me.chkEticNettoMerceVisibile.TabIndex = 0
        Me.chkEticNettoMerceVisibile.Text = "Visibile"
        Me.chkEticNettoMerceVisibile.UseVisualStyleBackColor = True
        '
        'Label166
        '
        Me.Label166.AutoSize = True
        Me.Label166.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label166.Location = New System.Drawing.Point(6, 87)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(60, 13)
        Me.Label166.TabIndex = 30
        Me.Label166.Text = "Larghezza"
        '
        'txtWidthEticNettoMerce
        '
        Me.txtWidthEticNettoMerce.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWidthEticNettoMerce.Location = New System.Drawing.Point(78, 84)
        Me.txtWidthEticNettoMerce.Name = "txtWidthEticNettoMerce"
        Me.txtWidthEticNettoMerce.Size = New System.Drawing.Size(70, 20)
        Me.txtWidthEticNettoMerce.TabIndex = 4
        Me.txtWidthEticNettoMerce.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label167
        '
        Me.Label167.AutoSize = True
        Me.Label167.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label167.ForeColor = System.Drawing.Color.DimGray
        Me.Label167.Location = New System.Drawing.Point(152, 87)
        Me.Label167.Name = "Label167"
        Me.Label167.Size = New System.Drawing.Size(70, 13)
        Me.Label167.TabIndex = 31
        Me.Label167.Text = "del riquadro"
        '
        'Label168
        '
        Me.Label168.AutoSize = True
        Me.Label168.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label168.Location = New System.Drawing.Point(6, 109)
        Me.Label168.Name = "Label168"
        Me.Label168.Size = New System.Drawing.Size(60, 13)
        Me.Label168.TabIndex = 32
        Me.Label168.Text = "Altezza"
        '
        'txtHeightEticNettoMerce
        '
        Me.txtHeightEticNettoMerce.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHeightEticNettoMerce.Location = New System.Drawing.Point(78, 106)
        Me.txtHeightEticNettoMerce.Name = "txtHeightEticNettoMerce"
        Me.txtHeightEticNettoMerce.Size = New System.Drawing.Size(70, 20)
        Me.txtHeightEticNettoMerce.TabIndex = 5
        Me.txtHeightEticNettoMerce.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label169
        '
        Me.Label169.AutoSize = True
        Me.Label169.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label169.ForeColor = System.Drawing.Color.DimGray
        Me.Label169.Location = New System.Drawing.Point(152, 109)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(70, 13)
        Me.Label169.TabIndex = 33
        Me.Label169.Text = "del riquadro"
        '
        'Label170
        '
        Me.Label170.AutoSize = True
        Me.Label170.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label170.Location = New System.Drawing.Point(6, 65)
        Me.Label170.Name = "Label170"
        Me.Label170.Size = New System.Drawing.Size(60, 13)
        Me.Label170.TabIndex = 34
        Me.Label170.Text = "Y"
        '
        'txtYEticNettoMerce
        '
        Me.txtYEticNettoMerce.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYEticNettoMerce.Location = New System.Drawing.Point(78, 62)
        Me.txtYEticNettoMerce.Name = "txtYEticNettoMerce"
        Me.txtYEticNettoMerce.Size = New System.Drawing.Size(70, 20)
        Me.txtYEticNettoMerce.TabIndex = 3
        Me.txtYEticNettoMerce.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label171
        '
        Me.Label171.AutoSize = True
        Me.Label171.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label171.ForeColor = System.Drawing.Color.DimGray
        Me.Label171.Location = New System.Drawing.Point(152, 65)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(70, 13)
        Me.Label171.TabIndex = 35
        Me.Label171.Text = "verticale"
        '
        'Label172
        '
        Me.Label172.AutoSize = True
        Me.Label172.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label172.Location = New System.Drawing.Point(6, 43)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(60, 13)
        Me.Label172.TabIndex = 36
        Me.Label172.Text = "X"
        '
        'txtXEticNettoMerce
        '
        Me.txtXEticNettoMerce.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtXEticNettoMerce.Location = New System.Drawing.Point(78, 40)
        Me.txtXEticNettoMerce.Name = "txtXEticNettoMerce"
        Me.txtXEticNettoMerce.Size = New System.Drawing.Size(70, 20)
        Me.txtXEticNettoMerce.TabIndex = 2
        Me.txtXEticNettoMerce.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label173
        '
        Me.Label173.AutoSize = True
        Me.Label173.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label173.ForeColor = System.Drawing.Color.DimGray
        Me.Label173.Location = New System.Drawing.Point(152, 43)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(70, 13)
        Me.Label173.TabIndex = 37
        Me.Label173.Text = "orizzontale"
        '
        'Panel16
        '
        Me.Panel16.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel16.Controls.Add(Me.Label147)
        Me.Panel16.Controls.Add(Me.chkVisBordoTotImponibile)
        Me.Panel16.Controls.Add(Me.chkEticTotImponibileVisibile)
        Me.Panel16.Controls.Add(Me.Label139)
        Me.Panel16.Controls.Add(Me.txtWidthEticTotImponibile)
        Me.Panel16.Controls.Add(Me.Label140)
        Me.Panel16.Controls.Add(Me.Label141)
        Me.Panel16.Controls.Add(Me.txtHeightEticTotImponibile)
        Me.Panel16.Controls.Add(Me.Label142)
        Me.Panel16.Controls.Add(Me.Label143)
        Me.Panel16.Controls.Add(Me.txtYEticTotImponibile)
        Me.Panel16.Controls.Add(Me.Label144)
        Me.Panel16.Controls.Add(Me.Label145)
        Me.Panel16.Controls.Add(Me.txtXEticTotImponibile)
        Me.Panel16.Controls.Add(Me.Label146)
        Me.Panel16.Location = New System.Drawing.Point(246, 142)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(236, 132)
        Me.Panel16.TabIndex = 5
        '
        'Label147
        '
        Me.Label147.AutoSize = True
        Me.Label147.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label147.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label147.Location = New System.Drawing.Point(4, 3)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(150, 13)
        Me.Label147.TabIndex = 20
        Me.Label147.Text = "Totale Imponibile"
        '
        'chkVisBordoTotImponibile
        '
        Me.chkVisBordoTotImponibile.AutoSize = True
        Me.chkVisBordoTotImponibile.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVisBordoTotImponibile.Location = New System.Drawing.Point(118, 19)
        Me.chkVisBordoTotImponibile.Name = "chkVisBordoTotImponibile"
        Me.chkVisBordoTotImponibile.Size = New System.Drawing.Size(60, 17)
        Me.chkVisBordoTotImponibile.TabIndex = 1
        Me.chkVisBordoTotImponibile.Text = "Bordo"
        Me.chkVisBordoTotImponibile.UseVisualStyleBackColor = True
        '
        'chkEticTotImponibileVisibile
        '
        Me.chkEticTotImponibileVisibile.AutoSize = True
        Me.chkEticTotImponibileVisibile.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEticTotImponibileVisibile.Location = New System.Drawing.Point(6, 19)
        Me.chkEticTotImponibileVisibile.Name = "chkEticTotImponibileVisibile"
        Me.chkEticTotImponibileVisibile.Size = New System.Drawing.Size(60, 17)
        Me.chkEticTotImponibileVisibile.TabIndex = 0
        Me.chkEticTotImponibileVisibile.Text = "Visibile"
        Me.chkEticTotImponibileVisibile.UseVisualStyleBackColor = True
        '
        'Label139
        '
        Me.Label139.AutoSize = True
        Me.Label139.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label139.Location = New System.Drawing.Point(6, 87)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(60, 13)
        Me.Label139.TabIndex = 30
        Me.Label139.Text = "Larghezza"
        '
        'txtWidthEticTotImponibile
        '
        Me.txtWidthEticTotImponibile.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWidthEticTotImponibile.Location = New System.Drawing.Point(78, 84)
        Me.txtWidthEticTotImponibile.Name = "txtWidthEticTotImponibile"
        Me.txtWidthEticTotImponibile.Size = New System.Drawing.Size(70, 20)
        Me.txtWidthEticTotImponibile.TabIndex = 4
        Me.txtWidthEticTotImponibile.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label140
        '
        Me.Label140.AutoSize = True
        Me.Label140.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label140.ForeColor = System.Drawing.Color.DimGray
        Me.Label140.Location = New System.Drawing.Point(152, 87)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(70, 13)
        Me.Label140.TabIndex = 31
        Me.Label140.Text = "del riquadro"
        '
        'Label141
        '
        Me.Label141.AutoSize = True
        Me.Label141.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label141.Location = New System.Drawing.Point(6, 109)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(60, 13)
        Me.Label141.TabIndex = 32
        Me.Label141.Text = "Altezza"
        '
        'txtHeightEticTotImponibile
        '
        Me.txtHeightEticTotImponibile.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHeightEticTotImponibile.Location = New System.Drawing.Point(78, 106)
        Me.txtHeightEticTotImponibile.Name = "txtHeightEticTotImponibile"
        Me.txtHeightEticTotImponibile.Size = New System.Drawing.Size(70, 20)
        Me.txtHeightEticTotImponibile.TabIndex = 5
        Me.txtHeightEticTotImponibile.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label142
        '
        Me.Label142.AutoSize = True
        Me.Label142.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label142.ForeColor = System.Drawing.Color.DimGray
        Me.Label142.Location = New System.Drawing.Point(152, 109)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(70, 13)
        Me.Label142.TabIndex = 33
        Me.Label142.Text = "del riquadro"
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label143.Location = New System.Drawing.Point(6, 65)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(60, 13)
        Me.Label143.TabIndex = 34
        Me.Label143.Text = "Y"
        '
        'txtYEticTotImponibile
        '
        Me.txtYEticTotImponibile.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYEticTotImponibile.Location = New System.Drawing.Point(78, 62)
        Me.txtYEticTotImponibile.Name = "txtYEticTotImponibile"
        Me.txtYEticTotImponibile.Size = New System.Drawing.Size(70, 20)
        Me.txtYEticTotImponibile.TabIndex = 3
        Me.txtYEticTotImponibile.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label144
        '
        Me.Label144.AutoSize = True
        Me.Label144.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label144.ForeColor = System.Drawing.Color.DimGray
        Me.Label144.Location = New System.Drawing.Point(152, 65)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(70, 13)
        Me.Label144.TabIndex = 35
        Me.Label144.Text = "verticale"
        '
        'Label145
        '
        Me.Label145.AutoSize = True
        Me.Label145.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label145.Location = New System.Drawing.Point(6, 43)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(60, 13)
        Me.Label145.TabIndex = 36
        Me.Label145.Text = "X"
        '
        'txtXEticTotImponibile
        '
        Me.txtXEticTotImponibile.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtXEticTotImponibile.Location = New System.Drawing.Point(78, 40)
        Me.txtXEticTotImponibile.Name = "txtXEticTotImponibile"
        Me.txtXEticTotImponibile.Size = New System.Drawing.Size(70, 20)
        Me.txtXEticTotImponibile.TabIndex = 2
        Me.txtXEticTotImponibile.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label146
        '
        Me.Label146.AutoSize = True
        Me.Label146.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label146.ForeColor = System.Drawing.Color.DimGray
        Me.Label146.Location = New System.Drawing.Point(152, 43)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(70, 13)
        Me.Label146.TabIndex = 37
        Me.Label146.Text = "orizzontale"
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel15.Controls.Add(Me.Label138)
        Me.Panel15.Controls.Add(Me.chkVisBordoTotImposta)
        Me.Panel15.Controls.Add(Me.chkEticTotImpostaVisibile)
        Me.Panel15.Controls.Add(Me.Label130)
        Me.Panel15.Controls.Add(Me.txtWidthEticTotImposta)
        Me.Panel15.Controls.Add(Me.Label131)
        Me.Panel15.Controls.Add(Me.Label132)
        Me.Panel15.Controls.Add(Me.txtHeightEticTotImposta)
        Me.Panel15.Controls.Add(Me.Label133)
        Me.Panel15.Controls.Add(Me.Label134)
        Me.Panel15.Controls.Add(Me.txtYEticTotImposta)
        Me.Panel15.Controls.Add(Me.Label135)
        Me.Panel15.Controls.Add(Me.Label136)
        Me.Panel15.Controls.Add(Me.txtXEticTotImposta)
        Me.Panel15.Controls.Add(Me.Label137)
        Me.Panel15.Location = New System.Drawing.Point(486, 142)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(236, 132)
        Me.Panel15.TabIndex = 6
        '
        'Label138
        '
        Me.Label138.AutoSize = True
        Me.Label138.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label138.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label138.Location = New System.Drawing.Point(4, 3)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(150, 13)
        Me.Label138.TabIndex = 20
        Me.Label138.Text = "Totale Imposta"
        '
        'chkVisBordoTotImposta
        '
        Me.chkVisBordoTotImposta.AutoSize = True
        Me.chkVisBordoTotImposta.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVisBordoTotImposta.Location = New System.Drawing.Point(118, 19)
        Me.chkVisBordoTotImposta.Name = "chkVisBordoTotImposta"
        Me.chkVisBordoTotImposta.Size = New System.Drawing.Size(60, 17)
        Me.chkVisBordoTotImposta.TabIndex = 1
        Me.chkVisBordoTotImposta.Text = "Bordo"
        Me.chkVisBordoTotImposta.UseVisualStyleBackColor = True
        '
        'chkEticTotImpostaVisibile
        '
        Me.chkEticTotImpostaVisibile.AutoSize = True
        Me.chkEticTotImpostaVisibile.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEticTotImpostaVisibile.Location = New System.Drawing.Point(6, 19)
        Me.chkEticTotImpostaVisibile.Name = "chkEticTotImpostaVisibile"
        Me.chkEticTotImpostaVisibile.Size = New System.Drawing.Size(60, 17)
        Me.chkEticTotImpostaVisibile.TabIndex = 0
        Me.chkEticTotImpostaVisibile.Text = "Visibile"
        Me.chkEticTotImpostaVisibile.UseVisualStyleBackColor = True
        '
        'Label130
        '
        Me.Label130.AutoSize = True
        Me.Label130.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label130.Location = New System.Drawing.Point(6, 87)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(60, 13)
        Me.Label130.TabIndex = 30
        Me.Label130.Text = "Larghezza"
        '
        'txtWidthEticTotImposta
        '
        Me.txtWidthEticTotImposta.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWidthEticTotImposta.Location = New System.Drawing.Point(78, 84)
        Me.txtWidthEticTotImposta.Name = "txtWidthEticTotImposta"
        Me.txtWidthEticTotImposta.Size = New System.Drawing.Size(70, 20)
        Me.txtWidthEticTotImposta.TabIndex = 4
        Me.txtWidthEticTotImposta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label131
        '
        Me.Label131.AutoSize = True
        Me.Label131.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label131.ForeColor = System.Drawing.Color.DimGray
        Me.Label131.Location = New System.Drawing.Point(152, 87)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(70, 13)
        Me.Label131.TabIndex = 31
        Me.Label131.Text = "del riquadro"
        '
        'Label132
        '
        Me.Label132.AutoSize = True
        Me.Label132.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label132.Location = New System.Drawing.Point(6, 109)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(60, 13)
        Me.Label132.TabIndex = 32
        Me.Label132.Text = "Altezza"
        '
        'txtHeightEticTotImposta
        '
        Me.txtHeightEticTotImposta.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHeightEticTotImposta.Location = New System.Drawing.Point(78, 106)
        Me.txtHeightEticTotImposta.Name = "txtHeightEticTotImposta"
        Me.txtHeightEticTotImposta.Size = New System.Drawing.Size(70, 20)
        Me.txtHeightEticTotImposta.TabIndex = 5
        Me.txtHeightEticTotImposta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label133
        '
        Me.Label133.AutoSize = True
        Me.Label133.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label133.ForeColor = System.Drawing.Color.DimGray
        Me.Label133.Location = New System.Drawing.Point(152, 109)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(70, 13)
        Me.Label133.TabIndex = 33
        Me.Label133.Text = "del riquadro"
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label134.Location = New System.Drawing.Point(6, 65)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(60, 13)
        Me.Label134.TabIndex = 34
        Me.Label134.Text = "Y"
        '
        'txtYEticTotImposta
        '
        Me.txtYEticTotImposta.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYEticTotImposta.Location = New System.Drawing.Point(78, 62)
        Me.txtYEticTotImposta.Name = "txtYEticTotImposta"
        Me.txtYEticTotImposta.Size = New System.Drawing.Size(70, 20)
        Me.txtYEticTotImposta.TabIndex = 3
        Me.txtYEticTotImposta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label135
        '
        Me.Label135.AutoSize = True
        Me.Label135.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label135.ForeColor = System.Drawing.Color.DimGray
        Me.Label135.Location = New System.Drawing.Point(152, 65)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(70, 13)
        Me.Label135.TabIndex = 35
        Me.Label135.Text = "verticale"
        '
        'Label136
        '
        Me.Label136.AutoSize = True
        Me.Label136.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label136.Location = New System.Drawing.Point(6, 43)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(60, 13)
        Me.Label136.TabIndex = 36
        Me.Label136.Text = "X"
        '
        'txtXEticTotImposta
        '
        Me.txtXEticTotImposta.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtXEticTotImposta.Location = New System.Drawing.Point(78, 40)
        Me.txtXEticTotImposta.Name = "txtXEticTotImposta"
        Me.txtXEticTotImposta.Size = New System.Drawing.Size(70, 20)
        Me.txtXEticTotImposta.TabIndex = 2
        Me.txtXEticTotImposta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label137
        '
        Me.Label137.AutoSize = True
        Me.Label137.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label137.ForeColor = System.Drawing.Color.DimGray
        Me.Label137.Location = New System.Drawing.Point(152, 43)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(70, 13)
        Me.Label137.TabIndex = 37
        Me.Label137.Text = "orizzontale"
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel14.Controls.Add(Me.Label129)
        Me.Panel14.Controls.Add(Me.chkVisBordoTotDoc)
        Me.Panel14.Controls.Add(Me.chkEticTotDocVisibile)
        Me.Panel14.Controls.Add(Me.Label121)
        Me.Panel14.Controls.Add(Me.txtWidthEticTotDoc)
        Me.Panel14.Controls.Add(Me.Label122)
        Me.Panel14.Controls.Add(Me.Label123)
        Me.Panel14.Controls.Add(Me.txtHeightEticTotDoc)
        Me.Panel14.Controls.Add(Me.Label124)
        Me.Panel14.Controls.Add(Me.Label125)
        Me.Panel14.Controls.Add(Me.txtYEticTotDoc)
        Me.Panel14.Controls.Add(Me.Label126)
        Me.Panel14.Controls.Add(Me.Label127)
        Me.Panel14.Controls.Add(Me.txtXEticTotDoc)
        Me.Panel14.Controls.Add(Me.Label128)
        Me.Panel14.Location = New System.Drawing.Point(726, 142)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(236, 132)
        Me.Panel14.TabIndex = 7
        '
        'Label129
        '
        Me.Label129.AutoSize = True
        Me.Label129.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label129.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label129.Location = New System.Drawing.Point(4, 3)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(150, 13)
        Me.Label129.TabIndex = 20
        Me.Label129.Text = "Totale Documento"
        '
        'chkVisBordoTotDoc
        '
        Me.chkVisBordoTotDoc.AutoSize = True
        Me.chkVisBordoTotDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVisBordoTotDoc.Location = New System.Drawing.Point(118, 19)
        Me.chkVisBordoTotDoc.Name = "chkVisBordoTotDoc"
        Me.chkVisBordoTotDoc.Size = New System.Drawing.Size(60, 17)
        Me.chkVisBordoTotDoc.TabIndex = 1
        Me.chkVisBordoTotDoc.Text = "Bordo"
        Me.chkVisBordoTotDoc.UseVisualStyleBackColor = True
        '
        'chkEticTotDocVisibile
        '
        Me.chkEticTotDocVisibile.AutoSize = True
        Me.chkEticTotDocVisibile.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEticTotDocVisibile.Location = New System.Drawing.Point(6, 19)
        Me.chkEticTotDocVisibile.Name = "chkEticTotDocVisibile"
        Me.chkEticTotDocVisibile.Size = New System.Drawing.Size(60, 17)
        Me.chkEticTotDocVisibile.TabIndex = 0
        Me.chkEticTotDocVisibile.Text = "Visibile"
        Me.chkEticTotDocVisibile.UseVisualStyleBackColor = True
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label121.Location = New System.Drawing.Point(6, 87)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(60, 13)
        Me.Label121.TabIndex = 30
        Me.Label121.Text = "Larghezza"
        '
        'txtWidthEticTotDoc
        '
        Me.txtWidthEticTotDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWidthEticTotDoc.Location = New System.Drawing.Point(78, 84)
        Me.txtWidthEticTotDoc.Name = "txtWidthEticTotDoc"
        Me.txtWidthEticTotDoc.Size = New System.Drawing.Size(70, 20)
        Me.txtWidthEticTotDoc.TabIndex = 4
        Me.txtWidthEticTotDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label122.ForeColor = System.Drawing.Color.DimGray
        Me.Label122.Location = New System.Drawing.Point(152, 87)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(70, 13)
        Me.Label122.TabIndex = 31
        Me.Label122.Text = "del riquadro"
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label123.Location = New System.Drawing.Point(6, 109)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(60, 13)
        Me.Label123.TabIndex = 32
        Me.Label123.Text = "Altezza"
        '
        'txtHeightEticTotDoc
        '
        Me.txtHeightEticTotDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHeightEticTotDoc.Location = New System.Drawing.Point(78, 106)
        Me.txtHeightEticTotDoc.Name = "txtHeightEticTotDoc"
        Me.txtHeightEticTotDoc.Size = New System.Drawing.Size(70, 20)
        Me.txtHeightEticTotDoc.TabIndex = 5
        Me.txtHeightEticTotDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label124.ForeColor = System.Drawing.Color.DimGray
        Me.Label124.Location = New System.Drawing.Point(152, 109)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(70, 13)
        Me.Label124.TabIndex = 33
        Me.Label124.Text = "del riquadro"
        '
        'Label125
        '
        Me.Label125.AutoSize = True
        Me.Label125.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label125.Location = New System.Drawing.Point(6, 65)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(60, 13)
        Me.Label125.TabIndex = 34
        Me.Label125.Text = "Y"
        '
        'txtYEticTotDoc
        '
        Me.txtYEticTotDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYEticTotDoc.Location = New System.Drawing.Point(78, 62)
        Me.txtYEticTotDoc.Name = "txtYEticTotDoc"
        Me.txtYEticTotDoc.Size = New System.Drawing.Size(70, 20)
        Me.txtYEticTotDoc.TabIndex = 3
        Me.txtYEticTotDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label126.ForeColor = System.Drawing.Color.DimGray
        Me.Label126.Location = New System.Drawing.Point(152, 65)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(70, 13)
        Me.Label126.TabIndex = 35
        Me.Label126.Text = "verticale"
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label127.Location = New System.Drawing.Point(6, 43)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(60, 13)
        Me.Label127.TabIndex = 36
        Me.Label127.Text = "X"
        '
        'txtXEticTotDoc
        '
        Me.txtXEticTotDoc.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtXEticTotDoc.Location = New System.Drawing.Point(78, 40)
        Me.txtXEticTotDoc.Name = "txtXEticTotDoc"
        Me.txtXEticTotDoc.Size = New System.Drawing.Size(70, 20)
        Me.txtXEticTotDoc.TabIndex = 2
        Me.txtXEticTotDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label128.ForeColor = System.Drawing.Color.DimGray
        Me.Label128.Location = New System.Drawing.Point(152, 43)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(70, 13)
        Me.Label128.TabIndex = 37
        Me.Label128.Text = "orizzontale"
        '
        'Panel20
        '
        Me.Panel20.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel20.Controls.Add(Me.Label183)
        Me.Panel20.Controls.Add(Me.chkVisBordoNote)
        Me.Panel20.Controls.Add(Me.chkEticNoteVisibile)
        Me.Panel20.Controls.Add(Me.Label175)
        Me.Panel20.Controls.Add(Me.txtWidthEticNote)
        Me.Panel20.Controls.Add(Me.Label176)
        Me.Panel20.Controls.Add(Me.Label177)
        Me.Panel20.Controls.Add(Me.txtHeightEticNote)
        Me.Panel20.Controls.Add(Me.Label178)
        Me.Panel20.Controls.Add(Me.Label179)
        Me.Panel20.Controls.Add(Me.txtYEticNote)
        Me.Panel20.Controls.Add(Me.Label180)
        Me.Panel20.Controls.Add(Me.Label181)
        Me.Panel20.Controls.Add(Me.txtXEticNote)
        Me.Panel20.Controls.Add(Me.Label182)
        Me.Panel20.Location = New System.Drawing.Point(6, 278)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(236, 132)
        Me.Panel20.TabIndex = 8
        '
        'Label183
        '
        Me.Label183.AutoSize = True
        Me.Label183.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label183.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label183.Location = New System.Drawing.Point(4, 3)
        Me.Label183.Name = "Label183"
        Me.Label183.Size = New System.Drawing.Size(150, 13)
        Me.Label183.TabIndex = 20
        Me.Label183.Text = "Note"
        '
        'chkVisBordoNote
        '
        Me.chkVisBordoNote.AutoSize = True
        Me.chkVisBordoNote.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVisBordoNote.Location = New System.Drawing.Point(118, 19)
        Me.chkVisBordoNote.Name = "chkVisBordoNote"
        Me.chkVisBordoNote.Size = New System.Drawing.Size(60, 17)
        Me.chkVisBordoNote.TabIndex = 1
        Me.chkVisBordoNote.Text = "Bordo"
        Me.chkVisBordoNote.UseVisualStyleBackColor = True
        '
        'chkEticNoteVisibile
        '
        Me.chkEticNoteVisibile.AutoSize = True
        Me.chkEticNoteVisibile.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEticNoteVisibile.Location = New System.Drawing.Point(6, 19)
        Me.chkEticNoteVisibile.Name = "chkEticNoteVisibile"
        Me.chkEticNoteVisibile.Size = New System.Drawing.Size(60, 17)
        Me.chkEticNoteVisibile.TabIndex = 0
        Me.chkEticNoteVisibile.Text = "Visibile"
        Me.chkEticNoteVisibile.UseVisualStyleBackColor = True
        '
        'Label175
        '
        Me.Label175.AutoSize = True
        Me.Label175.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label175.Location = New System.Drawing.Point(6, 87)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(60, 13)
        Me.Label175.TabIndex = 30
        Me.Label175.Text = "Larghezza"
        '
        'txtWidthEticNote
        '
        Me.txtWidthEticNote.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWidthEticNote.Location = New System.Drawing.Point(78, 84)
        Me.txtWidthEticNote.Name = "txtWidthEticNote"
        Me.txtWidthEticNote.Size = New System.Drawing.Size(70, 20)
        Me.txtWidthEticNote.TabIndex = 4
        Me.txtWidthEticNote.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label176
        '
        Me.Label176.AutoSize = True
        Me.Label176.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label176.ForeColor = System.Drawing.Color.DimGray
        Me.Label176.Location = New System.Drawing.Point(152, 87)
        Me.Label176.Name = "Label176"
        Me.Label176.Size = New System.Drawing.Size(70, 13)
        Me.Label176.TabIndex = 31
        Me.Label176.Text = "del riquadro"
        '
        'Label177
        '
        Me.Label177.AutoSize = True
        Me.Label177.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label177.Location = New System.Drawing.Point(6, 109)
        Me.Label177.Name = "Label177"
        Me.Label177.Size = New System.Drawing.Size(60, 13)
        Me.Label177.TabIndex = 32
        Me.Label177.Text = "Altezza"
        '
        'txtHeightEticNote
        '
        Me.txtHeightEticNote.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHeightEticNote.Location = New System.Drawing.Point(78, 106)
        Me.txtHeightEticNote.Name = "txtHeightEticNote"
        Me.txtHeightEticNote.Size = New System.Drawing.Size(70, 20)
        Me.txtHeightEticNote.TabIndex = 5
        Me.txtHeightEticNote.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label178
        '
        Me.Label178.AutoSize = True
        Me.Label178.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label178.ForeColor = System.Drawing.Color.DimGray
        Me.Label178.Location = New System.Drawing.Point(152, 109)
        Me.Label178.Name = "Label178"
        Me.Label178.Size = New System.Drawing.Size(70, 13)
        Me.Label178.TabIndex = 33
        Me.Label178.Text = "del riquadro"
        '
        'Label179
        '
        Me.Label179.AutoSize = True
        Me.Label179.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label179.Location = New System.Drawing.Point(6, 65)
        Me.Label179.Name = "Label179"
        Me.Label179.Size = New System.Drawing.Size(60, 13)
        Me.Label179.TabIndex = 34
        Me.Label179.Text = "Y"
        '
        'txtYEticNote
        '
        Me.txtYEticNote.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYEticNote.Location = New System.Drawing.Point(78, 62)
        Me.txtYEticNote.Name = "txtYEticNote"
        Me.txtYEticNote.Size = New System.Drawing.Size(70, 20)
        Me.txtYEticNote.TabIndex = 3
        Me.txtYEticNote.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label180
        '
        Me.Label180.AutoSize = True
        Me.Label180.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label180.ForeColor = System.Drawing.Color.DimGray
        Me.Label180.Location = New System.Drawing.Point(152, 65)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New System.Drawing.Size(70, 13)
        Me.Label180.TabIndex = 35
        Me.Label180.Text = "verticale"
        '
        'Label181
        '
        Me.Label181.AutoSize = True
        Me.Label181.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label181.Location = New System.Drawing.Point(6, 43)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(60, 13)
        Me.Label181.TabIndex = 36
        Me.Label181.Text = "X"
        '
        'txtXEticNote
        '
        Me.txtXEticNote.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtXEticNote.Location = New System.Drawing.Point(78, 40)
        Me.txtXEticNote.Name = "txtXEticNote"
        Me.txtXEticNote.Size = New System.Drawing.Size(70, 20)
        Me.txtXEticNote.TabIndex = 2
        Me.txtXEticNote.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label182
        '
        Me.Label182.AutoSize = True
        Me.Label182.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label182.ForeColor = System.Drawing.Color.DimGray
        Me.Label182.Location = New System.Drawing.Point(152, 43)
        Me.Label182.Name = "Label182"
        Me.Label182.Size = New System.Drawing.Size(70, 13)
        Me.Label182.TabIndex = 37
        Me.Label182.Text = "orizzontale"
        '
        'Panel23
        '
        Me.Panel23.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel23.Controls.Add(Me.Label204)
        Me.Panel23.Controls.Add(Me.chkVisBordoCodIvaRiep)
        Me.Panel23.Controls.Add(Me.chkEticCodIvaRiepVisibile)
        Me.Panel23.Controls.Add(Me.Label196)
        Me.Panel23.Controls.Add(Me.txtWidthEticCodIvaRiep)
        Me.Panel23.Controls.Add(Me.Label197)
        Me.Panel23.Controls.Add(Me.Label198)
        Me.Panel23.Controls.Add(Me.txtHeightEticCodIvaRiep)
        Me.Panel23.Controls.Add(Me.Label199)
        Me.Panel23.Controls.Add(Me.Label200)
        Me.Panel23.Controls.Add(Me.txtYEticCodIvaRiep)
        Me.Panel23.Controls.Add(Me.Label201)
        Me.Panel23.Controls.Add(Me.Label202)
        Me.Panel23.Controls.Add(Me.txtXEticCodIvaRiep)
        Me.Panel23.Controls.Add(Me.Label203)
        Me.Panel23.Location = New System.Drawing.Point(246, 278)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(236, 132)
        Me.Panel23.TabIndex = 9
        '
        'Label204
        '
        Me.Label204.AutoSize = True
        Me.Label204.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label204.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label204.Location = New System.Drawing.Point(4, 3)
        Me.Label204.Name = "Label204"
        Me.Label204.Size = New System.Drawing.Size(150, 13)
        Me.Label204.TabIndex = 20
        Me.Label204.Text = "Riepilogo IVA - Codici"
        '
        'chkVisBordoCodIvaRiep
        '
        Me.chkVisBordoCodIvaRiep.AutoSize = True
        Me.chkVisBordoCodIvaRiep.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVisBordoCodIvaRiep.Location = New System.Drawing.Point(118, 19)
        Me.chkVisBordoCodIvaRiep.Name = "chkVisBordoCodIvaRiep"
        Me.chkVisBordoCodIvaRiep.Size = New System.Drawing.Size(60, 17)
        Me.chkVisBordoCodIvaRiep.TabIndex = 1
        Me.chkVisBordoCodIvaRiep.Text = "Bordo"
        Me.chkVisBordoCodIvaRiep.UseVisualStyleBackColor = True
        '
        'chkEticCodIvaRiepVisibile
        '
        Me.chkEticCodIvaRiepVisibile.AutoSize = True
        Me.chkEticCodIvaRiepVisibile.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEticCodIvaRiepVisibile.Location = New System.Drawing.Point(6, 19)
        Me.chkEticCodIvaRiepVisibile.Name = "chkEticCodIvaRiepVisibile"
        Me.chkEticCodIvaRiepVisibile.Size = New System.Drawing.Size(60, 17)
        Me.chkEticCodIvaRiepVisibile.TabIndex = 0
        Me.chkEticCodIvaRiepVisibile.Text = "Visibile"
        Me.chkEticCodIvaRiepVisibile.UseVisualStyleBackColor = True
        '
        'Label196
        '
        Me.Label196.AutoSize = True
        Me.Label196.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label196.Location = New System.Drawing.Point(6, 87)
        Me.Label196.Name = "Label196"
        Me.Label196.Size = New System.Drawing.Size(60, 13)
        Me.Label196.TabIndex = 30
        Me.Label196.Text = "Larghezza"
        '
        'txtWidthEticCodIvaRiep
        '
        Me.txtWidthEticCodIvaRiep.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWidthEticCodIvaRiep.Location = New System.Drawing.Point(78, 84)
        Me.txtWidthEticCodIvaRiep.Name = "txtWidthEticCodIvaRiep"
        Me.txtWidthEticCodIvaRiep.Size = New System.Drawing.Size(70, 20)
        Me.txtWidthEticCodIvaRiep.TabIndex = 4
        Me.txtWidthEticCodIvaRiep.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label197
        '
        Me.Label197.AutoSize = True
        Me.Label197.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label197.ForeColor = System.Drawing.Color.DimGray
        Me.Label197.Location = New System.Drawing.Point(152, 87)
        Me.Label197.Name = "Label197"
        Me.Label197.Size = New System.Drawing.Size(70, 13)
        Me.Label197.TabIndex = 31
        Me.Label197.Text = "del riquadro"
        '
        'Label198
        '
        Me.Label198.AutoSize = True
        Me.Label198.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label198.Location = New System.Drawing.Point(6, 109)
        Me.Label198.Name = "Label198"
        Me.Label198.Size = New System.Drawing.Size(60, 13)
        Me.Label198.TabIndex = 32
        Me.Label198.Text = "Altezza"
        '
        'txtHeightEticCodIvaRiep
        '
        Me.txtHeightEticCodIvaRiep.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHeightEticCodIvaRiep.Location = New System.Drawing.Point(78, 106)
        Me.txtHeightEticCodIvaRiep.Name = "txtHeightEticCodIvaRiep"
        Me.txtHeightEticCodIvaRiep.Size = New System.Drawing.Size(70, 20)
        Me.txtHeightEticCodIvaRiep.TabIndex = 5
        Me.txtHeightEticCodIvaRiep.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label199
        '
        Me.Label199.AutoSize = True
        Me.Label199.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label199.ForeColor = System.Drawing.Color.DimGray
        Me.Label199.Location = New System.Drawing.Point(152, 109)
        Me.Label199.Name = "Label199"
        Me.Label199.Size = New System.Drawing.Size(70, 13)
        Me.Label199.TabIndex = 33
        Me.Label199.Text = "del riquadro"
        '
        'Label200
        '
        Me.Label200.AutoSize = True
        Me.Label200.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label200.Location = New System.Drawing.Point(6, 65)
        Me.Label200.Name = "Label200"
        Me.Label200.Size = New System.Drawing.Size(60, 13)
        Me.Label200.TabIndex = 34
        Me.Label200.Text = "Y"
        '
        'txtYEticCodIvaRiep
        '
        Me.txtYEticCodIvaRiep.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYEticCodIvaRiep.Location = New System.Drawing.Point(78, 62)
        Me.txtYEticCodIvaRiep.Name = "txtYEticCodIvaRiep"
        Me.txtYEticCodIvaRiep.Size = New System.Drawing.Size(70, 20)
        Me.txtYEticCodIvaRiep.TabIndex = 3
        Me.txtYEticCodIvaRiep.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label201
        '
        Me.Label201.AutoSize = True
        Me.Label201.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label201.ForeColor = System.Drawing.Color.DimGray
        Me.Label201.Location = New System.Drawing.Point(152, 65)
        Me.Label201.Name = "Label201"
        Me.Label201.Size = New System.Drawing.Size(70, 13)
        Me.Label201.TabIndex = 35
        Me.Label201.Text = "verticale"
        '
        'Label202
        '
        Me.Label202.AutoSize = True
        Me.Label202.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label202.Location = New System.Drawing.Point(6, 43)
        Me.Label202.Name = "Label202"
        Me.Label202.Size = New System.Drawing.Size(60, 13)
        Me.Label202.TabIndex = 36
        Me.Label202.Text = "X"
        '
        'txtXEticCodIvaRiep
        '
        Me.txtXEticCodIvaRiep.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtXEticCodIvaRiep.Location = New System.Drawing.Point(78, 40)
        Me.txtXEticCodIvaRiep.Name = "txtXEticCodIvaRiep"
        Me.txtXEticCodIvaRiep.Size = New System.Drawing.Size(70, 20)
        Me.txtXEticCodIvaRiep.TabIndex = 2
        Me.txtXEticCodIvaRiep.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label203
        '
        Me.Label203.AutoSize = True
        Me.Label203.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label203.ForeColor = System.Drawing.Color.DimGray
        Me.Label203.Location = New System.Drawing.Point(152, 43)
        Me.Label203.Name = "Label203"
        Me.Label203.Size = New System.Drawing.Size(70, 13)
        Me.Label203.TabIndex = 37
        Me.Label203.Text = "orizzontale"
        '
        'Panel22
        '
        Me.Panel22.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel22.Controls.Add(Me.Label195)
        Me.Panel22.Controls.Add(Me.chkVisBordoImponibileIvaRiep)
        Me.Panel22.Controls.Add(Me.chkImponibileIvaRiepVisibile)
        Me.Panel22.Controls.Add(Me.Label187)
        Me.Panel22.Controls.Add(Me.txtWidthImponibileIvaRiep)
        Me.Panel22.Controls.Add(Me.Label188)
        Me.Panel22.Controls.Add(Me.Label189)
        Me.Panel22.Controls.Add(Me.txtHeightImponibileIvaRiep)
        Me.Panel22.Controls.Add(Me.Label190)
        Me.Panel22.Controls.Add(Me.Label191)
        Me.Panel22.Controls.Add(Me.txtYImponibileIvaRiep)
        Me.Panel22.Controls.Add(Me.Label192)
        Me.Panel22.Controls.Add(Me.Label193)
        Me.Panel22.Controls.Add(Me.txtXImponibileIvaRiep)
        Me.Panel22.Controls.Add(Me.Label194)
        Me.Panel22.Location = New System.Drawing.Point(486, 278)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(236, 132)
        Me.Panel22.TabIndex = 10
        '
        'Label195
        '
        Me.Label195.AutoSize = True
        Me.Label195.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label195.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label195.Location = New System.Drawing.Point(4, 3)
        Me.Label195.Name = "Label195"
        Me.Label195.Size = New System.Drawing.Size(150, 13)
        Me.Label195.TabIndex = 20
        Me.Label195.Text = "Riepilogo IVA - Imponibile"
        '
        'chkVisBordoImponibileIvaRiep
        '
        Me.chkVisBordoImponibileIvaRiep.AutoSize = True
        Me.chkVisBordoImponibileIvaRiep.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVisBordoImponibileIvaRiep.Location = New System.Drawing.Point(118, 19)
        Me.chkVisBordoImponibileIvaRiep.Name = "chkVisBordoImponibileIvaRiep"
        Me.chkVisBordoImponibileIvaRiep.Size = New System.Drawing.Size(60, 17)
        Me.chkVisBordoImponibileIvaRiep.TabIndex = 1
        Me.chkVisBordoImponibileIvaRiep.Text = "Bordo"
        Me.chkVisBordoImponibileIvaRiep.UseVisualStyleBackColor = True
        '
        'chkImponibileIvaRiepVisibile
        '
        Me.chkImponibileIvaRiepVisibile.AutoSize = True
        Me.chkImponibileIvaRiepVisibile.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkImponibileIvaRiepVisibile.Location = New System.Drawing.Point(6, 19)
        Me.chkImponibileIvaRiepVisibile.Name = "chkImponibileIvaRiepVisibile"
        Me.chkImponibileIvaRiepVisibile.Size = New System.Drawing.Size(60, 17)
        Me.chkImponibileIvaRiepVisibile.TabIndex = 0
        Me.chkImponibileIvaRiepVisibile.Text = "Visibile"
        Me.chkImponibileIvaRiepVisibile.UseVisualStyleBackColor = True
        '
        'Label187
        '
        Me.Label187.AutoSize = True
        Me.Label187.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label187.Location = New System.Drawing.Point(6, 87)
        Me.Label187.Name = "Label187"
        Me.Label187.Size = New System.Drawing.Size(60, 13)
        Me.Label187.TabIndex = 30
        Me.Label187.Text = "Larghezza"
        '
        'txtWidthImponibileIvaRiep
        '
        Me.txtWidthImponibileIvaRiep.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWidthImponibileIvaRiep.Location = New System.Drawing.Point(78, 84)
        Me.txtWidthImponibileIvaRiep.Name = "txtWidthImponibileIvaRiep"
        Me.txtWidthImponibileIvaRiep.Size = New System.Drawing.Size(70, 20)
        Me.txtWidthImponibileIvaRiep.TabIndex = 4
        Me.txtWidthImponibileIvaRiep.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label188
        '
        Me.Label188.AutoSize = True
        Me.Label188.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label188.ForeColor = System.Drawing.Color.DimGray
        Me.Label188.Location = New System.Drawing.Point(152, 87)
        Me.Label188.Name = "Label188"
        Me.Label188.Size = New System.Drawing.Size(70, 13)
        Me.Label188.TabIndex = 31
        Me.Label188.Text = "del riquadro"
        '
        'Label189
        '
        Me.Label189.AutoSize = True
        Me.Label189.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label189.Location = New System.Drawing.Point(6, 109)
        Me.Label189.Name = "Label189"
        Me.Label189.Size = New System.Drawing.Size(60, 13)
        Me.Label189.TabIndex = 32
        Me.Label189.Text = "Altezza"
        '
        'txtHeightImponibileIvaRiep
        '
        Me.txtHeightImponibileIvaRiep.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHeightImponibileIvaRiep.Location = New System.Drawing.Point(78, 106)
        Me.txtHeightImponibileIvaRiep.Name = "txtHeightImponibileIvaRiep"
        Me.txtHeightImponibileIvaRiep.Size = New System.Drawing.Size(70, 20)
        Me.txtHeightImponibileIvaRiep.TabIndex = 5
        Me.txtHeightImponibileIvaRiep.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label190
        '
        Me.Label190.AutoSize = True
        Me.Label190.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label190.ForeColor = System.Drawing.Color.DimGray
        Me.Label190.Location = New System.Drawing.Point(152, 109)
        Me.Label190.Name = "Label190"
        Me.Label190.Size = New System.Drawing.Size(70, 13)
        Me.Label190.TabIndex = 33
        Me.Label190.Text = "del riquadro"
        '
        'Label191
        '
        Me.Label191.AutoSize = True
        Me.Label191.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label191.Location = New System.Drawing.Point(6, 65)
        Me.Label191.Name = "Label191"
        Me.Label191.Size = New System.Drawing.Size(60, 13)
        Me.Label191.TabIndex = 34
        Me.Label191.Text = "Y"
        '
        'txtYImponibileIvaRiep
        '
        Me.txtYImponibileIvaRiep.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYImponibileIvaRiep.Location = New System.Drawing.Point(78, 62)
        Me.txtYImponibileIvaRiep.Name = "txtYImponibileIvaRiep"
        Me.txtYImponibileIvaRiep.Size = New System.Drawing.Size(70, 20)
        Me.txtYImponibileIvaRiep.TabIndex = 3
        Me.txtYImponibileIvaRiep.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label192
        '
        Me.Label192.AutoSize = True
        Me.Label192.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label192.ForeColor = System.Drawing.Color.DimGray
        Me.Label192.Location = New System.Drawing.Point(152, 65)
        Me.Label192.Name = "Label192"
        Me.Label192.Size = New System.Drawing.Size(70, 13)
        Me.Label192.TabIndex = 35
        Me.Label192.Text = "verticale"
        '
        'Label193
        '
        Me.Label193.AutoSize = True
        Me.Label193.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label193.Location = New System.Drawing.Point(6, 43)
        Me.Label193.Name = "Label193"
        Me.Label193.Size = New System.Drawing.Size(60, 13)
        Me.Label193.TabIndex = 36
        Me.Label193.Text = "X"
        '
        'txtXImponibileIvaRiep
        '
        Me.txtXImponibileIvaRiep.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtXImponibileIvaRiep.Location = New System.Drawing.Point(78, 40)
        Me.txtXImponibileIvaRiep.Name = "txtXImponibileIvaRiep"
        Me.txtXImponibileIvaRiep.Size = New System.Drawing.Size(70, 20)
        Me.txtXImponibileIvaRiep.TabIndex = 2
        Me.txtXImponibileIvaRiep.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label194
        '
        Me.Label194.AutoSize = True
        Me.Label194.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label194.ForeColor = System.Drawing.Color.DimGray
        Me.Label194.Location = New System.Drawing.Point(152, 43)
        Me.Label194.Name = "Label194"
        Me.Label194.Size = New System.Drawing.Size(70, 13)
        Me.Label194.TabIndex = 37
        Me.Label194.Text = "orizzontale"
        '
        'Panel24
        '
        Me.Panel24.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel24.Controls.Add(Me.Label213)
        Me.Panel24.Controls.Add(Me.chkVisBordoAliqIvaRiep)
        Me.Panel24.Controls.Add(Me.chkEticAliqIvaRiepVisibile)
        Me.Panel24.Controls.Add(Me.Label205)
        Me.Panel24.Controls.Add(Me.txtWidthEticAliqIvaRiep)
        Me.Panel24.Controls.Add(Me.Label206)
        Me.Panel24.Controls.Add(Me.Label207)
        Me.Panel24.Controls.Add(Me.txtHeightEticAliqIvaRiep)
        Me.Panel24.Controls.Add(Me.Label208)
        Me.Panel24.Controls.Add(Me.Label209)
        Me.Panel24.Controls.Add(Me.txtYEticAliqIvaRiep)
        Me.Panel24.Controls.Add(Me.Label210)
        Me.Panel24.Controls.Add(Me.Label211)
        Me.Panel24.Controls.Add(Me.txtXEticAliqIvaRiep)
        Me.Panel24.Controls.Add(Me.Label212)
        Me.Panel24.Location = New System.Drawing.Point(726, 278)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(236, 132)
        Me.Panel24.TabIndex = 11
        '
        'Label213
        '
        Me.Label213.AutoSize = True
        Me.Label213.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label213.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label213.Location = New System.Drawing.Point(4, 3)
        Me.Label213.Name = "Label213"
        Me.Label213.Size = New System.Drawing.Size(150, 13)
        Me.Label213.TabIndex = 20
        Me.Label213.Text = "Riepilogo IVA - Aliquote"
        '
        'chkVisBordoAliqIvaRiep
        '
        Me.chkVisBordoAliqIvaRiep.AutoSize = True
        Me.chkVisBordoAliqIvaRiep.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVisBordoAliqIvaRiep.Location = New System.Drawing.Point(118, 19)
        Me.chkVisBordoAliqIvaRiep.Name = "chkVisBordoAliqIvaRiep"
        Me.chkVisBordoAliqIvaRiep.Size = New System.Drawing.Size(60, 17)
        Me.chkVisBordoAliqIvaRiep.TabIndex = 1
        Me.chkVisBordoAliqIvaRiep.Text = "Bordo"
        Me.chkVisBordoAliqIvaRiep.UseVisualStyleBackColor = True
        '
        'chkEticAliqIvaRiepVisibile
        '
        Me.chkEticAliqIvaRiepVisibile.AutoSize = True
        Me.chkEticAliqIvaRiepVisibile.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEticAliqIvaRiepVisibile.Location = New System.Drawing.Point(6, 19)
        Me.chkEticAliqIvaRiepVisibile.Name = "chkEticAliqIvaRiepVisibile"
        Me.chkEticAliqIvaRiepVisibile.Size = New System.Drawing.Size(60, 17)
        Me.chkEticAliqIvaRiepVisibile.TabIndex = 0
        Me.chkEticAliqIvaRiepVisibile.Text = "Visibile"
        Me.chkEticAliqIvaRiepVisibile.UseVisualStyleBackColor = True
        '
        'Label205
        '
        Me.Label205.AutoSize = True
        Me.Label205.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label205.Location = New System.Drawing.Point(6, 87)
        Me.Label205.Name = "Label205"
        Me.Label205.Size = New System.Drawing.Size(60, 13)
        Me.Label205.TabIndex = 30
        Me.Label205.Text = "Larghezza"
        '
        'txtWidthEticAliqIvaRiep
        '
        Me.txtWidthEticAliqIvaRiep.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWidthEticAliqIvaRiep.Location = New System.Drawing.Point(78, 84)
        Me.txtWidthEticAliqIvaRiep.Name = "txtWidthEticAliqIvaRiep"
        Me.txtWidthEticAliqIvaRiep.Size = New System.Drawing.Size(70, 20)
        Me.txtWidthEticAliqIvaRiep.TabIndex = 4
        Me.txtWidthEticAliqIvaRiep.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label206
        '
        Me.Label206.AutoSize = True
        Me.Label206.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label206.ForeColor = System.Drawing.Color.DimGray
        Me.Label206.Location = New System.Drawing.Point(152, 87)
        Me.Label206.Name = "Label206"
        Me.Label206.Size = New System.Drawing.Size(70, 13)
        Me.Label206.TabIndex = 31
        Me.Label206.Text = "del riquadro"
        '
        'Label207
        '
        Me.Label207.AutoSize = True
        Me.Label207.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label207.Location = New System.Drawing.Point(6, 109)
        Me.Label207.Name = "Label207"
        Me.Label207.Size = New System.Drawing.Size(60, 13)
        Me.Label207.TabIndex = 32
        Me.Label207.Text = "Altezza"
        '
        'txtHeightEticAliqIvaRiep
        '
        Me.txtHeightEticAliqIvaRiep.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHeightEticAliqIvaRiep.Location = New System.Drawing.Point(78, 106)
        Me.txtHeightEticAliqIvaRiep.Name = "txtHeightEticAliqIvaRiep"
        Me.txtHeightEticAliqIvaRiep.Size = New System.Drawing.Size(70, 20)
        Me.txtHeightEticAliqIvaRiep.TabIndex = 5
        Me.txtHeightEticAliqIvaRiep.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label208
        '
        Me.Label208.AutoSize = True
        Me.Label208.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label208.ForeColor = System.Drawing.Color.DimGray
        Me.Label208.Location = New System.Drawing.Point(152, 109)
        Me.Label208.Name = "Label208"
        Me.Label208.Size = New System.Drawing.Size(70, 13)
        Me.Label208.TabIndex = 33
        Me.Label208.Text = "del riquadro"
        '
        'Label209
        '
        Me.Label209.AutoSize = True
        Me.Label209.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label209.Location = New System.Drawing.Point(6, 65)
        Me.Label209.Name = "Label209"
        Me.Label209.Size = New System.Drawing.Size(60, 13)
        Me.Label209.TabIndex = 34
        Me.Label209.Text = "Y"
        '
        'txtYEticAliqIvaRiep
        '
        Me.txtYEticAliqIvaRiep.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYEticAliqIvaRiep.Location = New System.Drawing.Point(78, 62)
        Me.txtYEticAliqIvaRiep.Name = "txtYEticAliqIvaRiep"
        Me.txtYEticAliqIvaRiep.Size = New System.Drawing.Size(70, 20)
        Me.txtYEticAliqIvaRiep.TabIndex = 3
        Me.txtYEticAliqIvaRiep.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label210
        '
        Me.Label210.AutoSize = True
        Me.Label210.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label210.ForeColor = System.Drawing.Color.DimGray
        Me.Label210.Location = New System.Drawing.Point(152, 65)
        Me.Label210.Name = "Label210"
        Me.Label210.Size = New System.Drawing.Size(70, 13)
        Me.Label210.TabIndex = 35
        Me.Label210.Text = "verticale"
        '
        'Label211
        '
        Me.Label211.AutoSize = True
        Me.Label211.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label211.Location = New System.Drawing.Point(6, 43)
        Me.Label211.Name = "Label211"
        Me.Label211.Size = New System.Drawing.Size(60, 13)
        Me.Label211.TabIndex = 36
        Me.Label211.Text = "X"
        '
        'txtXEticAliqIvaRiep
        '
        Me.txtXEticAliqIvaRiep.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtXEticAliqIvaRiep.Location = New System.Drawing.Point(78, 40)
        Me.txtXEticAliqIvaRiep.Name = "txtXEticAliqIvaRiep"
        Me.txtXEticAliqIvaRiep.Size = New System.Drawing.Size(70, 20)
        Me.txtXEticAliqIvaRiep.TabIndex = 2
        Me.txtXEticAliqIvaRiep.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label212
        '
        Me.Label212.AutoSize = True
        Me.Label212.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label212.ForeColor = System.Drawing.Color.DimGray
        Me.Label212.Location = New System.Drawing.Point(152, 43)
        Me.Label212.Name = "Label212"
        Me.Label212.Size = New System.Drawing.Size(70, 13)
        Me.Label212.TabIndex = 37
        Me.Label212.Text = "orizzontale"
        '
        'Panel25
        '
        Me.Panel25.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel25.Controls.Add(Me.Label222)
        Me.Panel25.Controls.Add(Me.chkVisBordoImpostaIvaRiep)
        Me.Panel25.Controls.Add(Me.chkImpostaIvaRiepVisibile)
        Me.Panel25.Controls.Add(Me.Label214)
        Me.Panel25.Controls.Add(Me.txtWidthImpostaIvaRiep)
        Me.Panel25.Controls.Add(Me.Label215)
        Me.Panel25.Controls.Add(Me.Label216)
        Me.Panel25.Controls.Add(Me.txtHeightImpostaIvaRiep)
        Me.Panel25.Controls.Add(Me.Label217)
        Me.Panel25.Controls.Add(Me.Label218)
        Me.Panel25.Controls.Add(Me.txtYImpostaIvaRiep)
        Me.Panel25.Controls.Add(Me.Label219)
        Me.Panel25.Controls.Add(Me.Label220)
        Me.Panel25.Controls.Add(Me.txtXImpostaIvaRiep)
        Me.Panel25.Controls.Add(Me.Label221)
        Me.Panel25.Location = New System.Drawing.Point(6, 414)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(236, 132)
        Me.Panel25.TabIndex = 12
        '
        'Label222
        '
        Me.Label222.AutoSize = True
        Me.Label222.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label222.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label222.Location = New System.Drawing.Point(4, 3)
        Me.Label222.Name = "Label222"
        Me.Label222.Size = New System.Drawing.Size(150, 13)
        Me.Label222.TabIndex = 20
        Me.Label222.Text = "Riepilogo IVA - Imposta"
        '
        'chkVisBordoImpostaIvaRiep
        '
        Me.chkVisBordoImpostaIvaRiep.AutoSize = True
        Me.chkVisBordoImpostaIvaRiep.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVisBordoImpostaIvaRiep.Location = New System.Drawing.Point(118, 19)
        Me.chkVisBordoImpostaIvaRiep.Name = "chkVisBordoImpostaIvaRiep"
        Me.chkVisBordoImpostaIvaRiep.Size = New System.Drawing.Size(60, 17)
        Me.chkVisBordoImpostaIvaRiep.TabIndex = 1
        Me.chkVisBordoImpostaIvaRiep.Text = "Bordo"
        Me.chkVisBordoImpostaIvaRiep.UseVisualStyleBackColor = True
        '
        'chkImpostaIvaRiepVisibile
        '
        Me.chkImpostaIvaRiepVisibile.AutoSize = True
        Me.chkImpostaIvaRiepVisibile.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkImpostaIvaRiepVisibile.Location = New System.Drawing.Point(6, 19)
        Me.chkImpostaIvaRiepVisibile.Name = "chkImpostaIvaRiepVisibile"
        Me.chkImpostaIvaRiepVisibile.Size = New System.Drawing.Size(60, 17)
        Me.chkImpostaIvaRiepVisibile.TabIndex = 0
        Me.chkImpostaIvaRiepVisibile.Text = "Visibile"
        Me.chkImpostaIvaRiepVisibile.UseVisualStyleBackColor = True
        '
        'Label214
        '
        Me.Label214.AutoSize = True
        Me.Label214.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label214.Location = New System.Drawing.Point(6, 87)
        Me.Label214.Name = "Label214"
        Me.Label214.Size = New System.Drawing.Size(60, 13)
        Me.Label214.TabIndex = 30
        Me.Label214.Text = "Larghezza"
        '
        'txtWidthImpostaIvaRiep
        '
        Me.txtWidthImpostaIvaRiep.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWidthImpostaIvaRiep.Location = New System.Drawing.Point(78, 84)
        Me.txtWidthImpostaIvaRiep.Name = "txtWidthImpostaIvaRiep"
        Me.txtWidthImpostaIvaRiep.Size = New System.Drawing.Size(70, 20)
        Me.txtWidthImpostaIvaRiep.TabIndex = 4
        Me.txtWidthImpostaIvaRiep.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label215
        '
        Me.Label215.AutoSize = True
        Me.Label215.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label215.ForeColor = System.Drawing.Color.DimGray
        Me.Label215.Location = New System.Drawing.Point(152, 87)
        Me.Label215.Name = "Label215"
        Me.Label215.Size = New System.Drawing.Size(70, 13)
        Me.Label215.TabIndex = 31
        Me.Label215.Text = "del riquadro"
        '
        'Label216
        '
        Me.Label216.AutoSize = True
        Me.Label216.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label216.Location = New System.Drawing.Point(6, 109)
        Me.Label216.Name = "Label216"
        Me.Label216.Size = New System.Drawing.Size(60, 13)
        Me.Label216.TabIndex = 32
        Me.Label216.Text = "Altezza"
        '
        'txtHeightImpostaIvaRiep
        '
        Me.txtHeightImpostaIvaRiep.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHeightImpostaIvaRiep.Location = New System.Drawing.Point(78, 106)
        Me.txtHeightImpostaIvaRiep.Name = "txtHeightImpostaIvaRiep"
        Me.txtHeightImpostaIvaRiep.Size = New System.Drawing.Size(70, 20)
        Me.txtHeightImpostaIvaRiep.TabIndex = 5
        Me.txtHeightImpostaIvaRiep.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label217
        '
        Me.Label217.AutoSize = True
        Me.Label217.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label217.ForeColor = System.Drawing.Color.DimGray
        Me.Label217.Location = New System.Drawing.Point(152, 109)
        Me.Label217.Name = "Label217"
        Me.Label217.Size = New System.Drawing.Size(70, 13)
        Me.Label217.TabIndex = 33
        Me.Label217.Text = "del riquadro"
        '
        'Label218
        '
        Me.Label218.AutoSize = True
        Me.Label218.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label218.Location = New System.Drawing.Point(6, 65)
        Me.Label218.Name = "Label218"
        Me.Label218.Size = New System.Drawing.Size(60, 13)
        Me.Label218.TabIndex = 34
        Me.Label218.Text = "Y"
        '
        'txtYImpostaIvaRiep
        '
        Me.txtYImpostaIvaRiep.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYImpostaIvaRiep.Location = New System.Drawing.Point(78, 62)
        Me.txtYImpostaIvaRiep.Name = "txtYImpostaIvaRiep"
        Me.txtYImpostaIvaRiep.Size = New System.Drawing.Size(70, 20)
        Me.txtYImpostaIvaRiep.TabIndex = 3
        Me.txtYImpostaIvaRiep.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label219
        '
        Me.Label219.AutoSize = True
        Me.Label219.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label219.ForeColor = System.Drawing.Color.DimGray
        Me.Label219.Location = New System.Drawing.Point(152, 65)
        Me.Label219.Name = "Label219"
        Me.Label219.Size = New System.Drawing.Size(70, 13)
        Me.Label219.TabIndex = 35
        Me.Label219.Text = "verticale"
        '
        'Label220
        '
        Me.Label220.AutoSize = True
        Me.Label220.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label220.Location = New System.Drawing.Point(6, 43)
        Me.Label220.Name = "Label220"
        Me.Label220.Size = New System.Drawing.Size(60, 13)
        Me.Label220.TabIndex = 36
        Me.Label220.Text = "X"
        '
        'txtXImpostaIvaRiep
        '
        Me.txtXImpostaIvaRiep.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtXImpostaIvaRiep.Location = New System.Drawing.Point(78, 40)
        Me.txtXImpostaIvaRiep.Name = "txtXImpostaIvaRiep"
        Me.txtXImpostaIvaRiep.Size = New System.Drawing.Size(70, 20)
        Me.txtXImpostaIvaRiep.TabIndex = 2
        Me.txtXImpostaIvaRiep.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label221
        '
        Me.Label221.AutoSize = True
        Me.Label221.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label221.ForeColor = System.Drawing.Color.DimGray
        Me.Label221.Location = New System.Drawing.Point(152, 43)
        Me.Label221.Name = "Label221"
        Me.Label221.Size = New System.Drawing.Size(70, 13)
        Me.Label221.TabIndex = 37
        Me.Label221.Text = "orizzontale"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label119)
        Me.GroupBox1.Controls.Add(Me.cmbElencoFont)
        Me.GroupBox1.Controls.Add(Me.Label120)
        Me.GroupBox1.Controls.Add(Me.cmbDimFont)
        Me.GroupBox1.Controls.Add(Me.opzNormale)
        Me.GroupBox1.Controls.Add(Me.opzGrassetto)
        Me.GroupBox1.Controls.Add(Me.opzCorsivo)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 612)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(480, 62)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Carattere di stampa"
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label119.Location = New System.Drawing.Point(8, 16)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(60, 13)
        Me.Label119.TabIndex = 4
        Me.Label119.Text = "Carattere"
        '
        'cmbElencoFont
        '
        Me.cmbElencoFont.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbElencoFont.FormattingEnabled = True
        Me.cmbElencoFont.Location = New System.Drawing.Point(8, 32)
        Me.cmbElencoFont.Name = "cmbElencoFont"
        Me.cmbElencoFont.Size = New System.Drawing.Size(170, 21)
        Me.cmbElencoFont.TabIndex = 0
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label120.Location = New System.Drawing.Point(186, 16)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(60, 13)
        Me.Label120.TabIndex = 5
        Me.Label120.Text = "Dimensione"
        '
        'cmbDimFont
        '
        Me.cmbDimFont.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDimFont.FormattingEnabled = True
        Me.cmbDimFont.Items.AddRange(New Object() {"7", "8", "9", "10", "11", "12", "14"})
        Me.cmbDimFont.Location = New System.Drawing.Point(186, 32)
        Me.cmbDimFont.Name = "cmbDimFont"
        Me.cmbDimFont.Size = New System.Drawing.Size(50, 21)
        Me.cmbDimFont.TabIndex = 1
        '
        'opzNormale
        '
        Me.opzNormale.AutoSize = True
        Me.opzNormale.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzNormale.Location = New System.Drawing.Point(246, 34)
        Me.opzNormale.Name = "opzNormale"
        Me.opzNormale.Size = New System.Drawing.Size(72, 17)
        Me.opzNormale.TabIndex = 2
        Me.opzNormale.Text = "Normale"
        Me.opzNormale.UseVisualStyleBackColor = True
        '
        'opzGrassetto
        '
        Me.opzGrassetto.AutoSize = True
        Me.opzGrassetto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzGrassetto.Location = New System.Drawing.Point(322, 34)
        Me.opzGrassetto.Name = "opzGrassetto"
        Me.opzGrassetto.Size = New System.Drawing.Size(80, 17)
        Me.opzGrassetto.TabIndex = 3
        Me.opzGrassetto.Text = "Grassetto"
        Me.opzGrassetto.UseVisualStyleBackColor = True
        '
        'opzCorsivo
        '
        Me.opzCorsivo.AutoSize = True
        Me.opzCorsivo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opzCorsivo.Location = New System.Drawing.Point(404, 34)
        Me.opzCorsivo.Name = "opzCorsivo"
        Me.opzCorsivo.Size = New System.Drawing.Size(70, 17)
        Me.opzCorsivo.TabIndex = 6
        Me.opzCorsivo.Text = "Corsivo"
        Me.opzCorsivo.UseVisualStyleBackColor = True
        '
        'lblValoriPredef
        '
        Me.lblValoriPredef.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblValoriPredef.AutoSize = True
        Me.lblValoriPredef.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValoriPredef.Location = New System.Drawing.Point(500, 630)
        Me.lblValoriPredef.Name = "lblValoriPredef"
        Me.lblValoriPredef.Size = New System.Drawing.Size(200, 13)
        Me.lblValoriPredef.TabIndex = 2
        Me.lblValoriPredef.Text = "Ripristina i valori predefiniti"
        '
        'Panel27
        '
        Me.Panel27.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel27.Controls.Add(Me.btnRegistra)
        Me.Panel27.Controls.Add(Me.btnChiudi)
        Me.Panel27.Location = New System.Drawing.Point(700, 612)
        Me.Panel27.Name = "Panel27"
        Me.Panel27.Size = New System.Drawing.Size(294, 62)
        Me.Panel27.TabIndex = 3
        '
        'btnRegistra
        '
        Me.btnRegistra.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRegistra.Location = New System.Drawing.Point(6, 10)
        Me.btnRegistra.Name = "btnRegistra"
        Me.btnRegistra.Size = New System.Drawing.Size(136, 40)
        Me.btnRegistra.TabIndex = 0
        Me.btnRegistra.Text = "Registra"
        Me.btnRegistra.UseVisualStyleBackColor = True
        '
        'btnChiudi
        '
        Me.btnChiudi.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChiudi.Location = New System.Drawing.Point(150, 10)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(136, 40)
        Me.btnChiudi.TabIndex = 1
        Me.btnChiudi.Text = "Chiudi"
        Me.btnChiudi.UseVisualStyleBackColor = True
        '
        'frmConfigPrint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 680)
        Me.Controls.Add(Me.Panel27)
        Me.Controls.Add(Me.lblValoriPredef)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinimumSize = New System.Drawing.Size(1016, 719)
        Me.Name = "frmConfigPrint"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configurazione stampa documenti"
        Me.Panel27.ResumeLayout(False)
        Me.Panel27.PerformLayout()
        Me.Panel26.ResumeLayout(False)
        Me.Panel26.PerformLayout()
        Me.Panel22.ResumeLayout(False)
        Me.Panel22.PerformLayout()
        Me.Panel24.ResumeLayout(False)
        Me.Panel24.PerformLayout()
        Me.Panel25.ResumeLayout(False)
        Me.Panel25.PerformLayout()
        Me.Panel23.ResumeLayout(False)
        Me.Panel23.PerformLayout()
        Me.Panel21.ResumeLayout(False)
        Me.Panel21.PerformLayout()
        Me.Panel20.ResumeLayout(False)
        Me.Panel20.PerformLayout()
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

End Class
