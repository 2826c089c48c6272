Partial Class FormSkIntervento
    Inherits System.Windows.Forms.Form

    'Istruzione richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormSkIntervento))
		Dim DataGridViewCellStyle123 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle124 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle125 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle126 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle127 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle128 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle129 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle130 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle131 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle132 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle133 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle134 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle135 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle136 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle137 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle138 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle139 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle140 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle141 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle142 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle143 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle144 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle145 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle146 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle147 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle148 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle149 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle150 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle151 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle152 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle153 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle154 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle155 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle156 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle157 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle158 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle159 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle160 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle161 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle162 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle163 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle164 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle165 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle166 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle167 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle168 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle169 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle170 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle171 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle172 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle173 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle174 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle175 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle176 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
		Me.DataGridViewTextBoxColumn13.Visible = False
		Me.DataGridViewTextBoxColumn13.Width = 80
		DataGridViewCellStyle123.NullValue = "0"
		Me.DataGridViewTextBoxColumn14.DefaultCellStyle = DataGridViewCellStyle123
		Me.DataGridViewTextBoxColumn14.HeaderText = "Sc.1"
		Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
		Me.DataGridViewTextBoxColumn14.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
		Me.DataGridViewTextBoxColumn14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.DataGridViewTextBoxColumn14.Visible = False
		Me.DataGridViewTextBoxColumn14.Width = 40
		DataGridViewCellStyle124.NullValue = "0"
		Me.DataGridViewTextBoxColumn15.DefaultCellStyle = DataGridViewCellStyle124
		Me.DataGridViewTextBoxColumn15.HeaderText = "IDCentroDiCosto"
		Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
		Me.DataGridViewTextBoxColumn15.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn15.Visible = False
		Me.DataGridViewTextBoxColumn15.Width = 40
		DataGridViewCellStyle125.NullValue = "0"
		Me.DataGridViewTextBoxColumn16.DefaultCellStyle = DataGridViewCellStyle125
		Me.DataGridViewTextBoxColumn16.HeaderText = "Sc.2"
		Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
		Me.DataGridViewTextBoxColumn16.Visible = False
		Me.DataGridViewTextBoxColumn16.Width = 40
		DataGridViewCellStyle126.NullValue = "0"
		Me.DataGridViewTextBoxColumn17.DefaultCellStyle = DataGridViewCellStyle126
		Me.DataGridViewTextBoxColumn17.HeaderText = "Sc.3"
		Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
		Me.DataGridViewTextBoxColumn17.Visible = False
		Me.DataGridViewTextBoxColumn17.Width = 40
		DataGridViewCellStyle127.NullValue = "0"
		Me.DataGridViewTextBoxColumn18.DefaultCellStyle = DataGridViewCellStyle127
		Me.DataGridViewTextBoxColumn18.HeaderText = "Tot. Imponibile"
		Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
		Me.DataGridViewTextBoxColumn18.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn18.Visible = False
		Me.DataGridViewTextBoxColumn18.Width = 40
		DataGridViewCellStyle128.NullValue = "0"
		Me.DataGridViewTextBoxColumn19.DefaultCellStyle = DataGridViewCellStyle128
		Me.DataGridViewTextBoxColumn19.HeaderText = "Tot. Imposta"
		Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
		Me.DataGridViewTextBoxColumn19.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn19.Visible = False
		Me.DataGridViewTextBoxColumn19.Width = 40
		DataGridViewCellStyle129.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
		DataGridViewCellStyle129.NullValue = "0"
		Me.DataGridViewTextBoxColumn20.DefaultCellStyle = DataGridViewCellStyle129
		Me.DataGridViewTextBoxColumn20.HeaderText = "IDarticolo"
		Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
		Me.DataGridViewTextBoxColumn20.Visible = False
		Me.DataGridViewTextBoxColumn20.Width = 40
		DataGridViewCellStyle130.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
		DataGridViewCellStyle130.NullValue = "0"
		Me.DataGridViewTextBoxColumn21.DefaultCellStyle = DataGridViewCellStyle130
		Me.DataGridViewTextBoxColumn21.HeaderText = "IDCodiceIva"
		Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
		Me.DataGridViewTextBoxColumn21.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn21.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
		Me.DataGridViewTextBoxColumn21.Visible = False
		DataGridViewCellStyle131.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
		DataGridViewCellStyle131.NullValue = "0"
		Me.DataGridViewTextBoxColumn22.DefaultCellStyle = DataGridViewCellStyle131
		Me.DataGridViewTextBoxColumn22.HeaderText = "Anno"
		Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
		Me.DataGridViewTextBoxColumn22.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn22.Visible = False
		Me.DataGridViewTextBoxColumn23.HeaderText = "IDCategorie"
		Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
		Me.DataGridViewTextBoxColumn23.Visible = False
		DataGridViewCellStyle132.BackColor = System.Drawing.Color.Gainsboro
		DataGridViewCellStyle132.NullValue = "0"
		Me.DataGridViewTextBoxColumn24.DefaultCellStyle = DataGridViewCellStyle132
		Me.DataGridViewTextBoxColumn24.HeaderText = "Importo"
		Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
		Me.DataGridViewTextBoxColumn24.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn24.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
		Me.DataGridViewTextBoxColumn24.Visible = False
		Me.DataGridViewTextBoxColumn24.Width = 80
		DataGridViewCellStyle133.BackColor = System.Drawing.Color.Gainsboro
		DataGridViewCellStyle133.NullValue = "0"
		Me.DataGridViewTextBoxColumn25.DefaultCellStyle = DataGridViewCellStyle133
		Me.DataGridViewTextBoxColumn25.HeaderText = "Importo ivato"
		Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
		Me.DataGridViewTextBoxColumn25.Visible = False
		Me.DataGridViewTextBoxColumn25.Width = 80
		DataGridViewCellStyle134.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
		Me.DataGridViewTextBoxColumn26.DefaultCellStyle = DataGridViewCellStyle134
		Me.DataGridViewTextBoxColumn26.HeaderText = "% Provvigione"
		Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
		Me.DataGridViewTextBoxColumn26.Visible = False
		DataGridViewCellStyle135.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
		Me.DataGridViewTextBoxColumn27.DefaultCellStyle = DataGridViewCellStyle135
		Me.DataGridViewTextBoxColumn27.HeaderText = "% Ricarico"
		Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
		Me.DataGridViewTextBoxColumn27.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn27.Visible = False
		Me.DataGridViewTextBoxColumn27.Width = 80
		DataGridViewCellStyle136.Format = "N2"
		DataGridViewCellStyle136.NullValue = "0"
		Me.DataGridViewTextBoxColumn28.DefaultCellStyle = DataGridViewCellStyle136
		Me.DataGridViewTextBoxColumn28.HeaderText = "Prz. Acquisto"
		Me.DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
		Me.DataGridViewTextBoxColumn28.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn28.Visible = False
		Me.DataGridViewTextBoxColumn28.Width = 80
		DataGridViewCellStyle137.Format = "N2"
		DataGridViewCellStyle137.NullValue = "0"
		Me.DataGridViewTextBoxColumn29.DefaultCellStyle = DataGridViewCellStyle137
		Me.DataGridViewTextBoxColumn29.HeaderText = "Prz. Acquisto Ivato"
		Me.DataGridViewTextBoxColumn29.Name = "DataGridViewTextBoxColumn29"
		Me.DataGridViewTextBoxColumn29.Visible = False
		Me.DataGridViewTextBoxColumn29.Width = 110
		DataGridViewCellStyle138.Format = "N2"
		DataGridViewCellStyle138.NullValue = "0"
		Me.DataGridViewTextBoxColumn30.DefaultCellStyle = DataGridViewCellStyle138
		Me.DataGridViewTextBoxColumn30.HeaderText = "Qtà Consegnata"
		Me.DataGridViewTextBoxColumn30.Name = "DataGridViewTextBoxColumn30"
		Me.DataGridViewTextBoxColumn30.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn30.Visible = False
		DataGridViewCellStyle139.Format = "N2"
		DataGridViewCellStyle139.NullValue = "0"
		Me.DataGridViewTextBoxColumn31.DefaultCellStyle = DataGridViewCellStyle139
		Me.DataGridViewTextBoxColumn31.HeaderText = "Qtà Da Consegnare"
		Me.DataGridViewTextBoxColumn31.Name = "DataGridViewTextBoxColumn31"
		Me.DataGridViewTextBoxColumn31.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn31.Visible = False
		Me.DataGridViewTextBoxColumn31.Width = 110
		DataGridViewCellStyle140.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		DataGridViewCellStyle140.Format = "N0"
		DataGridViewCellStyle140.NullValue = "0"
		Me.DataGridViewTextBoxColumn32.DefaultCellStyle = DataGridViewCellStyle140
		Me.DataGridViewTextBoxColumn32.HeaderText = "IDTipoConto"
		Me.DataGridViewTextBoxColumn32.Name = "DataGridViewTextBoxColumn32"
		Me.DataGridViewTextBoxColumn32.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
		Me.DataGridViewTextBoxColumn32.Visible = False
		Me.DataGridViewTextBoxColumn32.Width = 110
		DataGridViewCellStyle141.NullValue = "0"
		Me.DataGridViewTextBoxColumn33.DefaultCellStyle = DataGridViewCellStyle141
		Me.DataGridViewTextBoxColumn33.HeaderText = "Taglia"
		Me.DataGridViewTextBoxColumn33.Name = "DataGridViewTextBoxColumn33"
		Me.DataGridViewTextBoxColumn33.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn33.Visible = False
		Me.DataGridViewTextBoxColumn33.Width = 60
		DataGridViewCellStyle142.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
		DataGridViewCellStyle142.Format = "N2"
		DataGridViewCellStyle142.NullValue = "0"
		Me.DataGridViewTextBoxColumn34.DefaultCellStyle = DataGridViewCellStyle142
		Me.DataGridViewTextBoxColumn34.HeaderText = "Colore"
		Me.DataGridViewTextBoxColumn34.Name = "DataGridViewTextBoxColumn34"
		Me.DataGridViewTextBoxColumn34.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn34.Visible = False
		Me.DataGridViewTextBoxColumn34.Width = 60
		DataGridViewCellStyle143.NullValue = "0"
		Me.DataGridViewTextBoxColumn35.DefaultCellStyle = DataGridViewCellStyle143
		Me.DataGridViewTextBoxColumn35.HeaderText = "IDTaglia"
		Me.DataGridViewTextBoxColumn35.Name = "DataGridViewTextBoxColumn35"
		Me.DataGridViewTextBoxColumn35.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn35.Visible = False
		Me.DataGridViewTextBoxColumn35.Width = 60
		DataGridViewCellStyle144.NullValue = "0"
		Me.DataGridViewTextBoxColumn36.DefaultCellStyle = DataGridViewCellStyle144
		Me.DataGridViewTextBoxColumn36.HeaderText = "IDColore"
		Me.DataGridViewTextBoxColumn36.Name = "DataGridViewTextBoxColumn36"
		Me.DataGridViewTextBoxColumn36.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
		Me.DataGridViewTextBoxColumn36.Visible = False
		DataGridViewCellStyle145.NullValue = "0"
		Me.DataGridViewTextBoxColumn37.DefaultCellStyle = DataGridViewCellStyle145
		Me.DataGridViewTextBoxColumn37.HeaderText = "IDDoc.Incluso"
		Me.DataGridViewTextBoxColumn37.Name = "DataGridViewTextBoxColumn37"
		Me.DataGridViewTextBoxColumn37.Visible = False
		DataGridViewCellStyle146.NullValue = "0"
		Me.DataGridViewTextBoxColumn38.DefaultCellStyle = DataGridViewCellStyle146
		Me.DataGridViewTextBoxColumn38.HeaderText = "IDTipoDocIncluso"
		Me.DataGridViewTextBoxColumn38.Name = "DataGridViewTextBoxColumn38"
		Me.DataGridViewTextBoxColumn38.Visible = False
		DataGridViewCellStyle147.NullValue = "0"
		Me.DataGridViewTextBoxColumn39.DefaultCellStyle = DataGridViewCellStyle147
		Me.DataGridViewTextBoxColumn39.HeaderText = "Seriale\Lotto"
		Me.DataGridViewTextBoxColumn39.Name = "DataGridViewTextBoxColumn39"
		Me.DataGridViewTextBoxColumn39.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn39.Visible = False
		Me.DataGridViewTextBoxColumn39.Width = 110
		DataGridViewCellStyle148.Format = "d"
		DataGridViewCellStyle148.NullValue = Nothing
		Me.DataGridViewTextBoxColumn40.DefaultCellStyle = DataGridViewCellStyle148
		Me.DataGridViewTextBoxColumn40.HeaderText = "Data Scad. Lotto"
		Me.DataGridViewTextBoxColumn40.Name = "DataGridViewTextBoxColumn40"
		Me.DataGridViewTextBoxColumn40.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn40.Visible = False
		Me.DataGridViewTextBoxColumn40.Width = 110
		DataGridViewCellStyle149.Format = "d"
		Me.DataGridViewTextBoxColumn41.DefaultCellStyle = DataGridViewCellStyle149
		Me.DataGridViewTextBoxColumn41.HeaderText = "DataProdLotto_"
		Me.DataGridViewTextBoxColumn41.Name = "DataGridViewTextBoxColumn41"
		Me.DataGridViewTextBoxColumn41.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn41.Visible = False
		DataGridViewCellStyle150.Format = "N0"
		DataGridViewCellStyle150.NullValue = "0"
		Me.DataGridViewTextBoxColumn42.DefaultCellStyle = DataGridViewCellStyle150
		Me.DataGridViewTextBoxColumn42.HeaderText = "IDTipologiaArt"
		Me.DataGridViewTextBoxColumn42.Name = "DataGridViewTextBoxColumn42"
		Me.DataGridViewTextBoxColumn42.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn42.Visible = False
		Me.DataGridViewTextBoxColumn42.Width = 110
		DataGridViewCellStyle151.Format = "N2"
		DataGridViewCellStyle151.NullValue = "0"
		Me.DataGridViewTextBoxColumn43.DefaultCellStyle = DataGridViewCellStyle151
		Me.DataGridViewTextBoxColumn43.HeaderText = "Giacenza"
		Me.DataGridViewTextBoxColumn43.Name = "DataGridViewTextBoxColumn43"
		Me.DataGridViewTextBoxColumn43.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn43.Visible = False
		DataGridViewCellStyle152.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
		DataGridViewCellStyle152.Format = "N2"
		DataGridViewCellStyle152.NullValue = "0"
		Me.DataGridViewTextBoxColumn44.DefaultCellStyle = DataGridViewCellStyle152
		Me.DataGridViewTextBoxColumn44.HeaderText = "IDFornRif"
		Me.DataGridViewTextBoxColumn44.Name = "DataGridViewTextBoxColumn44"
		Me.DataGridViewTextBoxColumn44.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn44.Visible = False
		DataGridViewCellStyle153.Format = "N0"
		DataGridViewCellStyle153.NullValue = "0"
		Me.DataGridViewTextBoxColumn45.DefaultCellStyle = DataGridViewCellStyle153
		Me.DataGridViewTextBoxColumn45.HeaderText = "For. Rif. Lotti/Seriali"
		Me.DataGridViewTextBoxColumn45.Name = "DataGridViewTextBoxColumn45"
		Me.DataGridViewTextBoxColumn45.Visible = False
		DataGridViewCellStyle154.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
		DataGridViewCellStyle154.Format = "N2"
		DataGridViewCellStyle154.NullValue = "0"
		Me.DataGridViewTextBoxColumn46.DefaultCellStyle = DataGridViewCellStyle154
		Me.DataGridViewTextBoxColumn46.HeaderText = "IDMagazzino"
		Me.DataGridViewTextBoxColumn46.Name = "DataGridViewTextBoxColumn46"
		Me.DataGridViewTextBoxColumn46.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn46.Visible = False
		Me.DataGridViewTextBoxColumn47.HeaderText = "IDPagamento"
		Me.DataGridViewTextBoxColumn47.Name = "DataGridViewTextBoxColumn47"
		Me.DataGridViewTextBoxColumn47.Visible = False
		Me.DataGridViewTextBoxColumn48.HeaderText = "IDDocumento"
		Me.DataGridViewTextBoxColumn48.Name = "DataGridViewTextBoxColumn48"
		Me.DataGridViewTextBoxColumn48.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn48.Visible = False
		Me.DataGridViewTextBoxColumn49.HeaderText = "IDModPagamento"
		Me.DataGridViewTextBoxColumn49.Name = "DataGridViewTextBoxColumn49"
		Me.DataGridViewTextBoxColumn49.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn49.Visible = False
		DataGridViewCellStyle155.Format = "d"
		DataGridViewCellStyle155.NullValue = Nothing
		Me.DataGridViewTextBoxColumn50.DefaultCellStyle = DataGridViewCellStyle155
		Me.DataGridViewTextBoxColumn50.HeaderText = "Data Scad. Rata"
		Me.DataGridViewTextBoxColumn50.Name = "DataGridViewTextBoxColumn50"
		Me.DataGridViewTextBoxColumn50.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn50.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
		Me.DataGridViewTextBoxColumn50.Visible = False
		Me.DataGridViewTextBoxColumn50.Width = 110
		DataGridViewCellStyle156.Format = "d"
		DataGridViewCellStyle156.NullValue = Nothing
		Me.DataGridViewTextBoxColumn51.DefaultCellStyle = DataGridViewCellStyle156
		Me.DataGridViewTextBoxColumn51.HeaderText = "Data Pagamento"
		Me.DataGridViewTextBoxColumn51.Name = "DataGridViewTextBoxColumn51"
		Me.DataGridViewTextBoxColumn51.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn51.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
		Me.DataGridViewTextBoxColumn51.Visible = False
		Me.DataGridViewTextBoxColumn51.Width = 120
		DataGridViewCellStyle157.Format = "N2"
		DataGridViewCellStyle157.NullValue = "0"
		Me.DataGridViewTextBoxColumn52.DefaultCellStyle = DataGridViewCellStyle157
		Me.DataGridViewTextBoxColumn52.HeaderText = "Importo Rata"
		Me.DataGridViewTextBoxColumn52.Name = "DataGridViewTextBoxColumn52"
		Me.DataGridViewTextBoxColumn52.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn52.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
		Me.DataGridViewTextBoxColumn52.Width = 110
		DataGridViewCellStyle158.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
		DataGridViewCellStyle158.Format = "N2"
		DataGridViewCellStyle158.NullValue = "0"
		Me.DataGridViewTextBoxColumn53.DefaultCellStyle = DataGridViewCellStyle158
		Me.DataGridViewTextBoxColumn53.HeaderText = "Descrizione Pagamento"
		Me.DataGridViewTextBoxColumn53.Name = "DataGridViewTextBoxColumn53"
		Me.DataGridViewTextBoxColumn53.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn53.Visible = False
		Me.DataGridViewTextBoxColumn53.Width = 150
		DataGridViewCellStyle159.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
		DataGridViewCellStyle159.Format = "N2"
		DataGridViewCellStyle159.NullValue = "0"
		Me.DataGridViewTextBoxColumn54.DefaultCellStyle = DataGridViewCellStyle159
		Me.DataGridViewTextBoxColumn54.HeaderText = "Tipo Pagamento"
		Me.DataGridViewTextBoxColumn54.Name = "DataGridViewTextBoxColumn54"
		Me.DataGridViewTextBoxColumn54.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn54.Visible = False
		Me.DataGridViewTextBoxColumn54.Width = 150
		Me.DataGridViewTextBoxColumn55.HeaderText = "TipoDocumento"
		Me.DataGridViewTextBoxColumn55.Name = "DataGridViewTextBoxColumn55"
		Me.DataGridViewTextBoxColumn55.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn55.Visible = False
		Me.DataGridViewTextBoxColumn55.Width = 150
		Me.DataGridViewTextBoxColumn56.HeaderText = "DescrizioneDoc"
		Me.DataGridViewTextBoxColumn56.Name = "DataGridViewTextBoxColumn56"
		Me.DataGridViewTextBoxColumn56.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn56.Visible = False
		Me.DataGridViewTextBoxColumn56.Width = 150
		Me.DataGridViewTextBoxColumn57.HeaderText = "NumeroDocumento"
		Me.DataGridViewTextBoxColumn57.Name = "DataGridViewTextBoxColumn57"
		Me.DataGridViewTextBoxColumn57.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn57.Visible = False
		Me.DataGridViewTextBoxColumn57.Width = 150
		DataGridViewCellStyle160.Format = "N2"
		DataGridViewCellStyle160.NullValue = Nothing
		Me.DataGridViewTextBoxColumn58.DefaultCellStyle = DataGridViewCellStyle160
		Me.DataGridViewTextBoxColumn58.HeaderText = "ImportoDocumento"
		Me.DataGridViewTextBoxColumn58.Name = "DataGridViewTextBoxColumn58"
		Me.DataGridViewTextBoxColumn58.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn58.Visible = False
		Me.DataGridViewTextBoxColumn58.Width = 150
		DataGridViewCellStyle161.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
		DataGridViewCellStyle161.Format = "N2"
		DataGridViewCellStyle161.NullValue = Nothing
		Me.DataGridViewTextBoxColumn59.DefaultCellStyle = DataGridViewCellStyle161
		Me.DataGridViewTextBoxColumn59.HeaderText = "IDAnagrafica"
		Me.DataGridViewTextBoxColumn59.Name = "DataGridViewTextBoxColumn59"
		Me.DataGridViewTextBoxColumn59.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn59.Visible = False
		DataGridViewCellStyle162.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
		DataGridViewCellStyle162.Format = "N2"
		DataGridViewCellStyle162.NullValue = Nothing
		Me.DataGridViewTextBoxColumn60.DefaultCellStyle = DataGridViewCellStyle162
		Me.DataGridViewTextBoxColumn60.HeaderText = "IDFornitore"
		Me.DataGridViewTextBoxColumn60.Name = "DataGridViewTextBoxColumn60"
		Me.DataGridViewTextBoxColumn60.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn60.Visible = False
		Me.DataGridViewTextBoxColumn61.HeaderText = "RagSociale"
		Me.DataGridViewTextBoxColumn61.Name = "DataGridViewTextBoxColumn61"
		Me.DataGridViewTextBoxColumn61.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn61.Visible = False
		Me.DataGridViewTextBoxColumn62.HeaderText = "DataFattura"
		Me.DataGridViewTextBoxColumn62.Name = "DataGridViewTextBoxColumn62"
		Me.DataGridViewTextBoxColumn62.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn62.Visible = False
		Me.DataGridViewTextBoxColumn63.HeaderText = "Accredito In Conto"
		Me.DataGridViewTextBoxColumn63.Name = "DataGridViewTextBoxColumn63"
		Me.DataGridViewTextBoxColumn63.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn63.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
		Me.DataGridViewTextBoxColumn63.Visible = False
		Me.DataGridViewTextBoxColumn63.Width = 110
		DataGridViewCellStyle163.NullValue = "0"
		Me.DataGridViewTextBoxColumn64.DefaultCellStyle = DataGridViewCellStyle163
		Me.DataGridViewTextBoxColumn64.HeaderText = "TipoConto"
		Me.DataGridViewTextBoxColumn64.Name = "DataGridViewTextBoxColumn64"
		Me.DataGridViewTextBoxColumn64.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn64.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
		Me.DataGridViewTextBoxColumn64.Visible = False
		Me.DataGridViewTextBoxColumn64.Width = 110
		DataGridViewCellStyle164.Format = "N2"
		DataGridViewCellStyle164.NullValue = "0"
		Me.DataGridViewTextBoxColumn65.DefaultCellStyle = DataGridViewCellStyle164
		Me.DataGridViewTextBoxColumn65.HeaderText = "Importo Saldato"
		Me.DataGridViewTextBoxColumn65.Name = "DataGridViewTextBoxColumn65"
		Me.DataGridViewTextBoxColumn65.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn65.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
		Me.DataGridViewTextBoxColumn65.Visible = False
		Me.DataGridViewTextBoxColumn65.Width = 120
		DataGridViewCellStyle165.Format = "N2"
		DataGridViewCellStyle165.NullValue = "0"
		Me.DataGridViewTextBoxColumn66.DefaultCellStyle = DataGridViewCellStyle165
		Me.DataGridViewTextBoxColumn66.HeaderText = "Imp. Rata Residuo"
		Me.DataGridViewTextBoxColumn66.Name = "DataGridViewTextBoxColumn66"
		Me.DataGridViewTextBoxColumn66.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn66.Visible = False
		Me.DataGridViewTextBoxColumn66.Width = 120
		DataGridViewCellStyle166.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
		DataGridViewCellStyle166.Format = "N2"
		DataGridViewCellStyle166.NullValue = "0"
		Me.DataGridViewTextBoxColumn67.DefaultCellStyle = DataGridViewCellStyle166
		Me.DataGridViewTextBoxColumn67.HeaderText = "IDBancaNominativo"
		Me.DataGridViewTextBoxColumn67.Name = "DataGridViewTextBoxColumn67"
		Me.DataGridViewTextBoxColumn67.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn67.Visible = False
		Me.DataGridViewTextBoxColumn67.Width = 120
		DataGridViewCellStyle167.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
		DataGridViewCellStyle167.Format = "N2"
		DataGridViewCellStyle167.NullValue = "0"
		Me.DataGridViewTextBoxColumn68.DefaultCellStyle = DataGridViewCellStyle167
		Me.DataGridViewTextBoxColumn68.HeaderText = "IDBancaAzienda"
		Me.DataGridViewTextBoxColumn68.Name = "DataGridViewTextBoxColumn68"
		Me.DataGridViewTextBoxColumn68.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn68.Visible = False
		Me.DataGridViewTextBoxColumn69.HeaderText = "Dati Banca Ns. Azienda"
		Me.DataGridViewTextBoxColumn69.Name = "DataGridViewTextBoxColumn69"
		Me.DataGridViewTextBoxColumn69.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn69.Visible = False
		Me.DataGridViewTextBoxColumn69.Width = 200
		Me.DataGridViewTextBoxColumn70.HeaderText = "Dati Banca Cliente"
		Me.DataGridViewTextBoxColumn70.Name = "DataGridViewTextBoxColumn70"
		Me.DataGridViewTextBoxColumn70.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn70.Visible = False
		Me.DataGridViewTextBoxColumn70.Width = 200
		Me.DataGridViewTextBoxColumn71.HeaderText = "Note"
		Me.DataGridViewTextBoxColumn71.Name = "DataGridViewTextBoxColumn71"
		Me.DataGridViewTextBoxColumn71.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn71.Width = 300
		Me.DataGridViewTextBoxColumn72.HeaderText = "Data versamento assegni"
		Me.DataGridViewTextBoxColumn72.Name = "DataGridViewTextBoxColumn72"
		Me.DataGridViewTextBoxColumn72.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn72.Width = 300
		Me.DataGridViewTextBoxColumn73.HeaderText = "IDRifDoc"
		Me.DataGridViewTextBoxColumn73.Name = "DataGridViewTextBoxColumn73"
		Me.DataGridViewTextBoxColumn73.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn73.Visible = False
		Me.DataGridViewTextBoxColumn73.Width = 300
		Me.DataGridViewTextBoxColumn74.HeaderText = "IDDocIncluso"
		Me.DataGridViewTextBoxColumn74.Name = "DataGridViewTextBoxColumn74"
		Me.DataGridViewTextBoxColumn74.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn74.Visible = False
		Me.DataGridViewTextBoxColumn75.HeaderText = "IDTipoDocIncluso"
		Me.DataGridViewTextBoxColumn75.Name = "DataGridViewTextBoxColumn75"
		Me.DataGridViewTextBoxColumn75.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn75.Visible = False
		Me.DataGridViewTextBoxColumn76.HeaderText = "Nominativo"
		Me.DataGridViewTextBoxColumn76.Name = "DataGridViewTextBoxColumn76"
		Me.DataGridViewTextBoxColumn76.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn76.Visible = False
		Me.DataGridViewTextBoxColumn76.Width = 300
		Me.DataGridViewTextBoxColumn77.HeaderText = "Descrizione Doc."
		Me.DataGridViewTextBoxColumn77.Name = "DataGridViewTextBoxColumn77"
		Me.DataGridViewTextBoxColumn77.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn77.Visible = False
		Me.DataGridViewTextBoxColumn77.Width = 200
		Me.DataGridViewTextBoxColumn78.HeaderText = "N° Doc"
		Me.DataGridViewTextBoxColumn78.Name = "DataGridViewTextBoxColumn78"
		Me.DataGridViewTextBoxColumn78.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn78.Width = 200
		Me.DataGridViewTextBoxColumn79.HeaderText = "Data Doc."
		Me.DataGridViewTextBoxColumn79.Name = "DataGridViewTextBoxColumn79"
		Me.DataGridViewTextBoxColumn79.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn79.Width = 200
		DataGridViewCellStyle168.NullValue = "0"
		Me.DataGridViewTextBoxColumn80.DefaultCellStyle = DataGridViewCellStyle168
		Me.DataGridViewTextBoxColumn80.HeaderText = "IDAnagrafica"
		Me.DataGridViewTextBoxColumn80.Name = "DataGridViewTextBoxColumn80"
		Me.DataGridViewTextBoxColumn80.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn80.Visible = False
		DataGridViewCellStyle169.NullValue = "0"
		Me.DataGridViewTextBoxColumn81.DefaultCellStyle = DataGridViewCellStyle169
		Me.DataGridViewTextBoxColumn81.HeaderText = "IDDoc"
		Me.DataGridViewTextBoxColumn81.Name = "DataGridViewTextBoxColumn81"
		Me.DataGridViewTextBoxColumn81.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn81.Visible = False
		DataGridViewCellStyle170.NullValue = "0"
		Me.DataGridViewTextBoxColumn82.DefaultCellStyle = DataGridViewCellStyle170
		Me.DataGridViewTextBoxColumn82.HeaderText = "IDTipoDoc"
		Me.DataGridViewTextBoxColumn82.Name = "DataGridViewTextBoxColumn82"
		Me.DataGridViewTextBoxColumn82.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn82.Visible = False
		DataGridViewCellStyle171.Format = "N2"
		DataGridViewCellStyle171.NullValue = "0"
		Me.DataGridViewTextBoxColumn83.DefaultCellStyle = DataGridViewCellStyle171
		Me.DataGridViewTextBoxColumn83.HeaderText = "Importo Ivato"
		Me.DataGridViewTextBoxColumn83.Name = "DataGridViewTextBoxColumn83"
		Me.DataGridViewTextBoxColumn83.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn83.Visible = False
		DataGridViewCellStyle172.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
		DataGridViewCellStyle172.Format = "N2"
		DataGridViewCellStyle172.NullValue = "0"
		Me.DataGridViewTextBoxColumn84.DefaultCellStyle = DataGridViewCellStyle172
		Me.DataGridViewTextBoxColumn84.HeaderText = "ID"
		Me.DataGridViewTextBoxColumn84.Name = "DataGridViewTextBoxColumn84"
		Me.DataGridViewTextBoxColumn84.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn84.Visible = False
		Me.DataGridViewTextBoxColumn84.Width = 50
		Me.DataGridViewTextBoxColumn85.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
		DataGridViewCellStyle173.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
		DataGridViewCellStyle173.Format = "N2"
		DataGridViewCellStyle173.NullValue = "0"
		Me.DataGridViewTextBoxColumn85.DefaultCellStyle = DataGridViewCellStyle173
		Me.DataGridViewTextBoxColumn85.HeaderText = "Percorso Cartella del File"
		Me.DataGridViewTextBoxColumn85.Name = "DataGridViewTextBoxColumn85"
		Me.DataGridViewTextBoxColumn85.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn85.Visible = False
		Me.DataGridViewTextBoxColumn86.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
		Me.DataGridViewTextBoxColumn86.HeaderText = "Nome File"
		Me.DataGridViewTextBoxColumn86.Name = "DataGridViewTextBoxColumn86"
		Me.DataGridViewTextBoxColumn86.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn86.Visible = False
		Me.DataGridViewTextBoxColumn87.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
		Me.DataGridViewTextBoxColumn87.HeaderText = "Tabella"
		Me.DataGridViewTextBoxColumn87.Name = "DataGridViewTextBoxColumn87"
		Me.DataGridViewTextBoxColumn87.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn87.Visible = False
		DataGridViewCellStyle174.NullValue = "0"
		Me.DataGridViewTextBoxColumn88.DefaultCellStyle = DataGridViewCellStyle174
		Me.DataGridViewTextBoxColumn88.HeaderText = "IDTabella"
		Me.DataGridViewTextBoxColumn88.Name = "DataGridViewTextBoxColumn88"
		Me.DataGridViewTextBoxColumn88.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn88.Visible = False
		Me.DataGridViewTextBoxColumn88.Width = 170
		DataGridViewCellStyle175.NullValue = "0"
		Me.DataGridViewTextBoxColumn89.DefaultCellStyle = DataGridViewCellStyle175
		Me.DataGridViewTextBoxColumn89.HeaderText = "IDTabella"
		Me.DataGridViewTextBoxColumn89.Name = "DataGridViewTextBoxColumn89"
		Me.DataGridViewTextBoxColumn89.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn89.Visible = False
		DataGridViewCellStyle176.NullValue = "0"
		Me.DataGridViewTextBoxColumn90.DefaultCellStyle = DataGridViewCellStyle176
		Me.DataGridViewTextBoxColumn90.HeaderText = "IDTabella"
		Me.DataGridViewTextBoxColumn90.Name = "DataGridViewTextBoxColumn90"
		Me.DataGridViewTextBoxColumn90.[ReadOnly] = True
		Me.DataGridViewTextBoxColumn90.Visible = False
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.LightGray
		Me.ClientSize = New System.Drawing.Size(1107, 681)
		Me.Controls.Add(Me.TabControl1)
		Me.Controls.Add(Me.Panel3)
		Me.Controls.Add(Me.panelPulsanti)
		Me.Controls.Add(Me.Panel8)
		Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Name = "FormSkIntervento"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Scheda Reg. Interventi"
		CType(Me.DTRigheDocumentoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Panel8.ResumeLayout(false)
		Me.Panel8.PerformLayout
		Me.panelPulsanti.ResumeLayout(false)
		Me.Panel3.ResumeLayout(false)
		Me.Panel3.PerformLayout
		Me.PanelCostiERicavi.ResumeLayout(false)
		Me.PanelCostiERicavi.PerformLayout
		Me.TabControl1.ResumeLayout(false)
		Me.TabDettagliDocumento.ResumeLayout(false)
		Me.TabDettagliDocumento.PerformLayout
		CType(Me.dgDettagli, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Panel1.ResumeLayout(false)
		Me.Panel1.PerformLayout
		Me.Panel11.ResumeLayout(false)
		Me.Panel11.PerformLayout
		Me.Panel5.ResumeLayout(false)
		Me.Panel5.PerformLayout
		Me.TabControl2.ResumeLayout(false)
		Me.TabPage1.ResumeLayout(false)
		Me.Panel13.ResumeLayout(false)
		Me.Panel13.PerformLayout
		Me.Panel2.ResumeLayout(false)
		Me.Panel2.PerformLayout
		Me.pannelloInsRapido.ResumeLayout(false)
		Me.pannelloInsRapido.PerformLayout
		Me.TabPage2.ResumeLayout(false)
		Me.Panel14.ResumeLayout(false)
		Me.Panel14.PerformLayout
		Me.Panel15.ResumeLayout(false)
		Me.Panel15.PerformLayout
		Me.Panel16.ResumeLayout(false)
		Me.Panel16.PerformLayout
		Me.TabPage3.ResumeLayout(false)
		Me.Panel7.ResumeLayout(false)
		Me.Panel7.PerformLayout
		Me.TabIntestazione.ResumeLayout(false)
		Me.SplitContainer1.Panel1.ResumeLayout(false)
		Me.SplitContainer1.Panel1.PerformLayout
		Me.SplitContainer1.Panel2.ResumeLayout(false)
		Me.SplitContainer1.Panel2.PerformLayout
		CType(Me.SplitContainer1,System.ComponentModel.ISupportInitialize).EndInit
		Me.SplitContainer1.ResumeLayout(false)
		Me.pan_AggiornaDatiAnagrafici.ResumeLayout(false)
		Me.pan_AggiornaDatiAnagrafici.PerformLayout
		Me.TabPageScadenzePag.ResumeLayout(false)
		Me.panSkScadPagamentiTotali.ResumeLayout(false)
		Me.panSkScadPagamentiTotali.PerformLayout
		Me.panStatoDoc.ResumeLayout(false)
		Me.panStatoDoc.PerformLayout
		Me.panInfoPagDoc.ResumeLayout(false)
		Me.panInfoPagDoc.PerformLayout
		Me.panelInsScadenzeEPagamenti.ResumeLayout(false)
		Me.GroupBox8.ResumeLayout(false)
		Me.GroupBox8.PerformLayout
		Me.panelScadenze.ResumeLayout(false)
		CType(Me.dgRatePagamenti,System.ComponentModel.ISupportInitialize).EndInit
		Me.TabPageDocInclusi.ResumeLayout(false)
		Me.TabPageDocInclusi.PerformLayout
		Me.GroupBox1.ResumeLayout(false)
		Me.GroupBox1.PerformLayout
		Me.ToolStrip1.ResumeLayout(false)
		Me.ToolStrip1.PerformLayout
		Me.GroupBox4.ResumeLayout(false)
		Me.Panel10.ResumeLayout(false)
		CType(Me.dgDocInclusi,System.ComponentModel.ISupportInitialize).EndInit
		Me.TabPageNote.ResumeLayout(false)
		Me.GroupBox11.ResumeLayout(false)
		Me.GroupBox11.PerformLayout
		Me.TabPageSpedizioni.ResumeLayout(false)
		Me.gruppoSkTrasporto.ResumeLayout(false)
		Me.gruppoSkTrasporto.PerformLayout
		Me.panSkTrasporto.ResumeLayout(false)
		Me.panSkTrasporto.PerformLayout
		Me.GroupBox10.ResumeLayout(false)
		Me.GroupBox10.PerformLayout
		Me.TabPageAllegati.ResumeLayout(false)
		Me.Panel9.ResumeLayout(false)
		Me.Panel9.PerformLayout
		Me.Panel6.ResumeLayout(false)
		Me.SplitContainer2.Panel1.ResumeLayout(false)
		Me.SplitContainer2.Panel2.ResumeLayout(false)
		CType(Me.SplitContainer2,System.ComponentModel.ISupportInitialize).EndInit
		Me.SplitContainer2.ResumeLayout(false)
		CType(Me.dgFileAllegati,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.PictureBox1,System.ComponentModel.ISupportInitialize).EndInit
		Me.TabOrdineLavoro.ResumeLayout(false)
		Me.TabOrdineLavoro.PerformLayout
		Me.ContextMenuNoPreviewDDT.ResumeLayout(false)
		Me.ContextMenuAnteprimaDDT.ResumeLayout(false)
		Me.ContextMenuAnteprimaPrev.ResumeLayout(false)
		Me.ContextMenuNoPreviewPrev.ResumeLayout(false)
		Me.MenuDettagli.ResumeLayout(false)
		CType(Me.TabMagazziniBindingSource,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.TabTipoContoBindingSource,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.TabellaCodiciIvaBindingSource,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.TabcalcPesoBindingSource,System.ComponentModel.ISupportInitialize).EndInit
		Me.ResumeLayout(false)

End Sub

End Class
