Imports System.Management
Imports ClosedXML.Excel
Imports Zen.Barcode
Imports System.Drawing.Imaging
Imports System.Security.Cryptography
Imports Newtonsoft.Json

Partial Public Class FormSkIntervento
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid column fields are declared WithEvents so that event handlers can be attached to them
    ''' with Handles clauses.
    ''' </summary>
    Friend WithEvents AliquotaIVA As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents NumColli As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Quantità As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Listino As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ModListino As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents PrzUnit4dec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrzIvaEscl As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrzIvaIncl As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StoricoPrezzi As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents StoricoSconti As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents Sconto1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sconto2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sconto3 As System.Windows.Forms.DataGridViewTextBoxColumn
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
    Friend WithEvents CalcRitAcconto As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents QtaConsegnata As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QtaDaConsegnare As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Magazzino As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents colTipoConto As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents IDTipoConto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CentroDiCosto As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents IDCentroDiCosto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDTaglia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDColore As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDDocIncluso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDTipoDocIncluso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ScaricaMagazzino As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents SerialeLotto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataScadLotto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataProdLotto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDTipologiaArt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Giacenza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdFornRiferimento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NomeFornitoreRif As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents colIDMagazzino As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn90 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnStatoSKLavoro As Button
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents txtTipoNSec As TextBox
    Friend WithEvents btnCreaListaMagazzino As Button

    ''' <summary>
    ''' Flag cleared to False on every load, after the grid has been prepared.
    ''' </summary>
    Private insPrzManuale As Boolean
    ''' <summary>
    ''' Load runs in a fixed order: form icon, grid setup, document-folder links, default warehouse,
    ''' then the cost and revenue visibility from the saved checkbox state.
    ''' </summary>
    Private Sub FormSkIntervento_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        ' The grid is prepared before any later step in Load touches the form's columns.
        SetUpDataGridView()
        insPrzManuale = False

        ' The storage mode is read again in each branch, so it may be looked up as many as three
        ' times. A value matching none of the three strings leaves both links exactly as the
        ' designer set them.
        If _tipologiaPathDocumenti() = "NoCopia" Then
            lnk_ApriCartellaPredef.Visible = False
            lnk_visPathPredefinito.Visible = False
        ElseIf _tipologiaPathDocumenti() = "Locale" Then
            ' In local mode only the label changes; the visibility of this link is not set here
            ' and keeps whatever value it already had.
            lnk_visPathPredefinito.Text = "Visualizza percorso locale"
            lnk_ApriCartellaPredef.Visible = True
        ElseIf _tipologiaPathDocumenti() = "Personalizzato" Then
            lnk_ApriCartellaPredef.Visible = True
        End If

        ' Only the first value of IDMagazzinoPredef is used, and a result of 0 is taken to mean
        ' that no default warehouse is configured.
        Dim numMagazzino As Integer = cl._sqlScalar_int("SELECT IDMagazzinoPredef FROM TAB_PARAMETRI", Nothing)
        If numMagazzino <> 0 Then
            cmbMagazzino.SelectedValue = numMagazzino
        Else
            cmbMagazzino.SelectedValue = 1 ' Se il magazzino predefinito non è impostato, seleziona il magazzino predefinito (1)
        End If
        ' The saved state is looked up by the checkbox name together with the form name, so the
        ' same control on a different form keeps its own separate setting.
        chkMostraCostiRicavi.Checked = _VisStatoCheckBox("chkMostraCostiRicavi", Me.Name)
        ' This call must follow the restore on the line above, so that the visible cost and
        ' revenue columns match the checkbox state just loaded rather than the designer default.
        MostraNascondiTextEColonneCostiRIcavi()
    End Sub

End Class
