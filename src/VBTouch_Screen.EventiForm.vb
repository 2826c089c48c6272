Imports ObveVik.VariabiliGlobali

Partial Public Class VBTouch_Screen
    Inherits System.Windows.Forms.Form

    Friend WithEvents SplitContainerVB As System.Windows.Forms.SplitContainer
    Friend WithEvents txtClienteManuale As System.Windows.Forms.TextBox
    Friend WithEvents IDRiga As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_nPos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDDocumento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Quantità As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodArticolo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents categoria As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUbicazioneMag As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descrizione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Taglia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Colore As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitàM As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Link columns draw each cell value as a clickable link instead of plain text; the same holds
    ''' for ModListino, Magazzino, colTipoConto and NomeFornitoreRif.
    ''' </summary>
    Friend WithEvents AliquotaIVA As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents Listino As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ModListino As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents PrzUnit4dec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrzIvaEscl As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrzIvaIncl As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sconto1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sconto2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sconto3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sconto4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sconto5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrzUnitScontato As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrzUnitScontatoIvato As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotaleImponibile As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotaleImposta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDarticolo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDCodIva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Anno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDCategorie As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Importo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImportoIvato As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Provv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents percentRic As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents prezzoAcquisto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents przAcquistoIvato As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotImponibileRicavo As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Checkbox columns show each cell's value as a tick box; the same holds for ScaricaMagazzino
    ''' and Reso.
    ''' </summary>
    Friend WithEvents CalcRitAcconto As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Magazzino As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents colTipoConto As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents IDTipoConto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDTaglia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDColore As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDDocIncluso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDTipoDocIncluso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ScaricaMagazzino As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Giacenza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumReparto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SerialeLotto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataScadLotto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataProdLotto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDTipologiaArt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdFornRiferimento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NomeFornitoreRif As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents Reso As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colIDMagazzino As System.Windows.Forms.DataGridViewTextBoxColumn

#Region "EVENTI VB6Touch_Screen"
    ''' <summary>
    ''' Activated fires every time the form becomes the active window, not just once, so returning
    ''' from another window puts the cursor back in the barcode box; KeyPreview makes the form
    ''' receive key events before the focused control does.
    ''' </summary>
    Private Sub VBTouch_ScreenActivated(sender As Object, e As EventArgs) Handles Me.Activated
        txtBarcode.Focus()
        Me.KeyPreview = True
    End Sub
    Public Sub selezionaDisplay()
    End Sub

    Private Sub VBTouch_Screen_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim AliquotaIVARep1 As Integer
        Dim AliquotaIVARep2 As Integer
        Dim AliquotaIVARep3 As Integer

        Me.Icon = IconaProgramma()

        Trim(_LeggiCodAttivazLicenza())
        _GenCod()
        ' During Load the form is not yet visible, so this Focus call may have no effect; the
        ' Activated handler sets focus again once the form is shown.
        txtBarcode.Focus()
        ' A result of 0 is taken to mean no default warehouse is configured.
        Dim IDMag As Integer = cl._sqlScalar_int("SELECT IDMagazzinoPredef FROM TAB_PARAMETRI", Nothing)
        If (IDMag <> 0) Then
            ' SelectedValue selects the item whose value member equals the ID; for example, a
            ' stored 3 selects warehouse 3, while a stored 0 ends in the Else branch and selects
            ' warehouse 1.
            cmbMagazzino.SelectedValue = IDMag
        Else
            cmbMagazzino.SelectedValue = 1
        End If
        ' The checkbox is set first so that the show-hide call on the next line runs with the
        ' saved state already in place.
        chkMostraCostiRicavi.Checked = Mod_CreaFileConfig._VisStatoCheckBox("chkMostraCostiRicavi", Me.Name)
        Me.MostraNascondiTextEColonneCostiRIcavi()

        '******************* FORMATTA I CAMPI DISPLAY ******************************
        txtDisplayDescr.Font = New System.Drawing.Font("DejaVu Serif Condensed", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' This constructor defaults to points, matching the explicit GraphicsUnit.Point above; if
        ' the named family is not installed, the font falls back to a default family instead of
        ' failing.
        txtDisplay.Font = New System.Drawing.Font("DejaVu Serif Condensed", 22.0!, System.Drawing.FontStyle.Bold)
        txtDisplayDescr.ForeColor = Color.LightCyan
        txtDisplay.ForeColor = Color.LightCyan
        ' The piece count and total discount use 14.25 pt, while the VAT-inclusive total uses the
        ' larger 18 pt so it stands out.
        lblNumPezzi.Font = New System.Drawing.Font("DejaVu Serif Condensed", 14.25!, System.Drawing.FontStyle.Bold)
        lblScontoTot.Font = New System.Drawing.Font("DejaVu Serif Condensed", 14.25!, System.Drawing.FontStyle.Bold)
        lblTotIvato.Font = New System.Drawing.Font("DejaVu Serif Condensed", 18.0!, System.Drawing.FontStyle.Bold)

        '#####################################################################
        '********* CALCOLA LE ALIQUOTE IVA DEI TRE REPARTI COLLEGATI A QUESTA MASCHERA DI CASSA
        '*********  E VISUALIZZA NEI RELATIVI BOTTONI
        '#####################################################################
        AliquotaIVARep1 = Convert.ToInt32(cl._sqlScalar_dec("SELECT Aliquota FROM ARTICOLI_REPARTI WHERE NumReparto = '1'"))
        ' Convert.ToInt32 on a decimal rounds half to even, so a stored 22.0 shows as 22 and 10.5
        ' shows as 10; fractional rates therefore appear rounded on the buttons.
        AliquotaIVARep2 = Convert.ToInt32(cl._sqlScalar_dec("SELECT Aliquota FROM ARTICOLI_REPARTI WHERE NumReparto = '2'"))
        AliquotaIVARep3 = Convert.ToInt32(cl._sqlScalar_dec("SELECT Aliquota FROM ARTICOLI_REPARTI WHERE NumReparto = '3'"))
        ' vbCrLf puts the rate on its own line, so a 22 rate gives "Rep 1 " over "22%"; a rate of
        ' 0 skips the assignment and leaves the designer text.
        If AliquotaIVARep1 <> 0 Then btnRep1.Text = "Rep 1 " + vbCrLf + Convert.ToString(AliquotaIVARep1) + "%"
        If AliquotaIVARep2 <> 0 Then btnRep2.Text = "Rep 2 " + vbCrLf + Convert.ToString(AliquotaIVARep2) + "%"
        If AliquotaIVARep3 <> 0 Then btnRep3.Text = "Rep 3 " + vbCrLf + Convert.ToString(AliquotaIVARep3) + "%"

        ' The splitter is set to 4 pixels wide here, after all other setup, overriding any
        ' designer value.
        SplitContainerVB.SplitterWidth = 4

    End Sub

#End Region

End Class
