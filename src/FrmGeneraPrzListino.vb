''' <summary>
''' Calcolo del prezzo di un listino dell'articolo (riga txtNumRiga della griglia dgListiniPrezzi
''' della scheda articolo): dal prezzo base scelto (0 = prezzo fornitore, 100 = prezzo di acquisto
''' scontato, altrimenti il prezzo di un altro listino) con ricarico, importo fisso e sconto
''' (CalcolaListinoPrezzi), oppure scritto a mano. "Applica" riporta prezzi e impostazioni nella
''' riga; la scheda li salva con l'articolo.
''' </summary>
Public Class FrmGeneraPrzListino

    ''' <summary>
    ''' Article ID used only by the database fallbacks in PrezzoBase when the owner form has no
    ''' non-zero purchase price.
    ''' </summary>
    Dim intIDArticolo As Integer
    Dim intIDCodiceIva As Integer
    ''' <summary>
    ''' Stays False while FiltraListino fills the controls, so the CheckedChanged,
    ''' SelectedIndexChanged and TextChanged handlers raised by those assignments do not recompute
    ''' from half-filled fields; set to True once everything is in place.
    ''' </summary>
    Dim bitCalcolo As Boolean

    Private Sub FrmGeneraPrzListino_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = IconaProgramma()
    End Sub

    ''' <summary>
    ''' Reads txtNumRiga and the owner's dgListiniPrezzi, so the row number and Owner must be set
    ''' before this call.
    ''' </summary>
    Public Sub FiltraListino(ByVal intIDListino As Integer, ByVal bitModalitaManuale As Boolean, ByVal intIDPrzBase As Integer, ByVal bitAggAutomPrzBase As Boolean,
                             ByVal intIDArt As Integer, ByVal intIDCodIva As Integer, ByVal percRic As Decimal, ByVal ricImportoFisso As Decimal,
                             ByVal bitPrzBaseSelezionato As Boolean, ByVal valSconto As Single)
        ' From here until bitCalcolo is set to True, every handler that leads to CalcolaPrezzo
        ' returns early.
        bitCalcolo = False
        intIDArticolo = intIDArt
        intIDCodiceIva = intIDCodIva
        lblListino.Text = "Listino: " & RicavaNomeListino(intIDListino)
        lblIva.Text = "IVA " & FormatNumber(SQL_RicavaAliqIva(intIDCodIva), 2) & "%"

        ' Basi possibili: i due prezzi di acquisto e gli altri listini abilitati.
        Dim dt As New DataTable
        dt.Columns.Add("IDPrzBase", GetType(Integer))
        dt.Columns.Add("Descrizione", GetType(String))
        ' PrezzoBase reads the IDs 0 and 100 as the two purchase prices, so no listino ID may take
        ' those values.
        dt.Rows.Add(0, "Prezzo fornitore")
        dt.Rows.Add(100, "Prezzo acquisto scontato")
        ' Only enabled lists appear, and never the list being edited, so a list cannot be its own
        ' base.
        For Each r As DataRow In cl._DataSet("SELECT IDListino, Descrizione FROM TabListiniDescrizione WHERE ISNULL(abilitato, 0) = 1 AND IDListino <> '" & intIDListino & "' ORDER BY IDListino", "TabListiniDescrizione").Tables(0).Rows
            dt.Rows.Add(DbInteger(r("IDListino")), SafeText(r("Descrizione")))
        Next
        cmbPrezzoBase.DataSource = dt
        cmbPrezzoBase.DisplayMember = "Descrizione"
        cmbPrezzoBase.ValueMember = "IDPrzBase"
        cmbPrezzoBase.SelectedValue = intIDPrzBase

        ' Manual mode clears the calculated flag whatever was saved with the row.
        chkPrezzoBase.Checked = bitPrzBaseSelezionato AndAlso Not bitModalitaManuale
        ' AbilitaCampi unticks this again whenever chkPrezzoBase is off, so a saved True is kept
        ' only in calculated mode.
        chkAggAutomatico.Checked = bitAggAutomPrzBase
        txtRicarico.Text = FormatNumber(percRic, 2)
        txtImportoFisso.Text = FormatNumber(ricImportoFisso, SQL_intNumDecPrz)
        txtSconto.Text = FormatNumber(valSconto, 2)

        ' Prezzo attuale della riga, se la scheda ne ha uno.
        Dim dg As DataGridView = GrigliaListini()
        Dim intRiga As Integer = DbInteger(txtNumRiga.Text)
        ' Without the grid, or with a row number past its end, the two price boxes keep the values
        ' they already had.
        If dg IsNot Nothing AndAlso intRiga < dg.RowCount Then
            txtPrezzoNetto.Text = FormatNumber(DbDecimal(dg.Item("dgList_Prezzo", intRiga).Value), SQL_intNumDecPrz)
            txtPrezzoIvato.Text = FormatNumber(DbDecimal(dg.Item("dgList_PrezzoIvato", intRiga).Value), SQL_intNumDecPrz)
        End If

        bitCalcolo = True
        ' AggiornaPrezzoBase has to run before CalcolaPrezzo, because the calculation reads
        ' txtPrezzoBase. In manual mode the prices stay those read from the grid.
        AbilitaCampi()
        AggiornaPrezzoBase()
        If chkPrezzoBase.Checked Then CalcolaPrezzo()
    End Sub

    ''' <summary>La griglia dei listini del chiamante (Form_Articoli.dgListiniPrezzi).</summary>
    Function GrigliaListini() As DataGridView
        ' TryCast gives Nothing when the owner has no DataGridView under that name, and callers
        ' check for that.
        Return TryCast(ControlloNelForm(Owner, "dgListiniPrezzi"), DataGridView)
    End Function

    ''' <summary>Testo (netto, 4 decimali) di una casella del chiamante, se c'è.</summary>
    Function ValoreDalChiamante(ByVal strCasella As String) As Decimal
        Dim txt As Control = ControlloNelForm(Owner, strCasella)
        ' A missing box counts as 0, which PrezzoBase takes as the cue to try the next source.
        If txt Is Nothing Then Return 0
        Return DbDecimal(txt.Text)
    End Function

    ''' <summary>
    ''' Valore del prezzo base: dalla scheda articolo per i prezzi di acquisto, dalla griglia (o dal
    ''' database) per un altro listino.
    ''' </summary>
    Function PrezzoBase() As Decimal
        Dim intIDBase As Integer = DbInteger(cmbPrezzoBase.SelectedValue)
        ' Each purchase case tries up to three sources and keeps the first non-zero one. With ID
        ' 0, txtPrzAcq4Dec = 0 and txtPrzListinoCostr = 12,50 give 12,50. A price that really is
        ' zero ends with the value stored in ARTICOLI.
        Select Case intIDBase
            Case 0
                Dim dec As Decimal = ValoreDalChiamante("txtPrzAcq4Dec")
                If dec = 0 Then dec = ValoreDalChiamante("txtPrzListinoCostr")
                If dec = 0 Then dec = cl._sqlScalar_dec("SELECT PrezzoFornitore FROM ARTICOLI WHERE IDArticolo = '" & intIDArticolo & "'")
                Return dec
            Case 100
                Dim dec As Decimal = ValoreDalChiamante("txtPrzSc4Dec")
                If dec = 0 Then dec = ValoreDalChiamante("txtPrzAcqSc")
                If dec = 0 Then dec = cl._sqlScalar_dec("SELECT PrzAcqScontato FROM ARTICOLI WHERE IDArticolo = '" & intIDArticolo & "'")
                Return dec
            Case Else
                Dim dg As DataGridView = GrigliaListini()
                If dg IsNot Nothing Then
                    ' The grid may hold unsaved edits, so its price comes first. The first row
                    ' with that IDListino wins, and the stored value is used only when no row
                    ' matches.
                    For Each riga As DataGridViewRow In dg.Rows
                        If DbInteger(riga.Cells("dgList_IDListino").Value) = intIDBase Then Return DbDecimal(riga.Cells("dgList_Prezzo").Value)
                    Next
                End If
                Return RecuperaPrezzoBaseDaIndiceInTabella(intIDBase, intIDArticolo)
        End Select
    End Function

    Sub AggiornaPrezzoBase()
        txtPrezzoBase.Text = FormatNumber(PrezzoBase(), SQL_intNumDecPrz)
    End Sub

    Sub AbilitaCampi()
        ' Calculated mode makes the parameters editable and the two prices read-only. Manual mode
        ' does the reverse and also drops the automatic update.
        Dim bitBase As Boolean = chkPrezzoBase.Checked
        cmbPrezzoBase.Enabled = bitBase
        txtRicarico.Enabled = bitBase
        txtImportoFisso.Enabled = bitBase
        txtSconto.Enabled = bitBase
        chkAggAutomatico.Enabled = bitBase
        If Not bitBase Then chkAggAutomatico.Checked = False
        txtPrezzoNetto.ReadOnly = bitBase
        txtPrezzoIvato.ReadOnly = bitBase
    End Sub

    ''' <summary>Prezzo netto dal prezzo base, ivato con l'aliquota del listino.</summary>
    Sub CalcolaPrezzo()
        If Not bitCalcolo OrElse Not chkPrezzoBase.Checked Then Exit Sub
        ' Only the price base, markup, one discount and the fixed amount come from this form; the
        ' two other arguments are always 0.
        Dim decNetto As Decimal = CalcolaListinoPrezzi(DbDecimal(txtPrezzoBase.Text), DbDecimal(txtRicarico.Text), DbDecimal(txtSconto.Text), 0, 0, DbDecimal(txtImportoFisso.Text))
        txtPrezzoNetto.Text = FormatNumber(decNetto, SQL_intNumDecPrz)
        txtPrezzoIvato.Text = FormatNumber(CalcoloIVA(decNetto, intIDCodiceIva), SQL_intNumDecPrz)
    End Sub

    Private Sub chkPrezzoBase_CheckedChanged(sender As Object, e As EventArgs) Handles chkPrezzoBase.CheckedChanged
        ' Needed because FiltraListino sets Checked while loading.
        If Not bitCalcolo Then Exit Sub
        AbilitaCampi()
        CalcolaPrezzo()
    End Sub

    Private Sub cmbPrezzoBase_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPrezzoBase.SelectedIndexChanged
        If Not bitCalcolo Then Exit Sub
        AggiornaPrezzoBase()
        CalcolaPrezzo()
    End Sub

    Private Sub Parametri_TextChanged(sender As Object, e As EventArgs) Handles txtRicarico.TextChanged, txtImportoFisso.TextChanged, txtSconto.TextChanged
        CalcolaPrezzo()
    End Sub

    ''' <summary>Nel prezzo scritto a mano l'ivato segue il netto e viceversa.</summary>
    Private Sub txtPrezzoNetto_Leave(sender As Object, e As EventArgs) Handles txtPrezzoNetto.Leave
        ' In calculated mode both prices come from CalcolaPrezzo, so these Leave handlers do
        ' nothing.
        If chkPrezzoBase.Checked Then Exit Sub
        Dim decNetto As Decimal = DbDecimal(txtPrezzoNetto.Text)
        txtPrezzoNetto.Text = FormatNumber(decNetto, SQL_intNumDecPrz)
        txtPrezzoIvato.Text = FormatNumber(CalcoloIVA(decNetto, intIDCodiceIva), SQL_intNumDecPrz)
    End Sub

    Private Sub txtPrezzoIvato_Leave(sender As Object, e As EventArgs) Handles txtPrezzoIvato.Leave
        If chkPrezzoBase.Checked Then Exit Sub
        Dim decIvato As Decimal = DbDecimal(txtPrezzoIvato.Text)
        Dim decAliquota As Decimal = SQL_RicavaAliqIva(intIDCodiceIva)
        txtPrezzoIvato.Text = FormatNumber(decIvato, SQL_intNumDecPrz)
        ' Removes VAT from the gross price: 122 at 22% gives 122 × 100 / 122 = 100.
        txtPrezzoNetto.Text = FormatNumber(decIvato * 100 / (100 + decAliquota), SQL_intNumDecPrz)
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim dg As DataGridView = GrigliaListini()
        Dim intRiga As Integer = DbInteger(txtNumRiga.Text)
        ' An unusable row closes the form without writing anything and without a message.
        If dg Is Nothing OrElse intRiga < 0 OrElse intRiga >= dg.RowCount Then
            Close()
            Exit Sub
        End If
        Dim decRicarico As Decimal = DbDecimal(txtRicarico.Text)
        ' In manual mode the stored markup is recomputed from the typed net price against the
        ' base, rounded to 2 decimals, so the row stays consistent.
        If Not chkPrezzoBase.Checked Then decRicarico = Math.Round(CalcPercRicarico(DbDecimal(txtPrezzoNetto.Text), DbDecimal(txtPrezzoBase.Text)), 2)

        ' Discount, fixed amount and base ID are written in manual mode as well. The grid is the
        ' only output; the article form saves it later.
        ScriviCellaGriglia(dg, "dgList_Prezzo", intRiga, DbDecimal(txtPrezzoNetto.Text))
        ScriviCellaGriglia(dg, "dgList_PrezzoIvato", intRiga, DbDecimal(txtPrezzoIvato.Text))
        ScriviCellaGriglia(dg, "dgList_percRic", intRiga, decRicarico)
        ScriviCellaGriglia(dg, "dgList_RicFisso", intRiga, DbDecimal(txtImportoFisso.Text))
        ScriviCellaGriglia(dg, "dgList_sc1", intRiga, DbDecimal(txtSconto.Text))
        ScriviCellaGriglia(dg, "dgList_IDPrzBase", intRiga, DbInteger(cmbPrezzoBase.SelectedValue))
        ScriviCellaGriglia(dg, "dgList_AggAutomPrzBase", intRiga, chkAggAutomatico.Checked)
        ScriviCellaGriglia(dg, "dgList_PrzBaseSel", intRiga, chkPrezzoBase.Checked)
        dg.Refresh()
        Close()
    End Sub

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        Close()
    End Sub

End Class
