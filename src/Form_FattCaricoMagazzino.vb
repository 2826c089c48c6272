Partial Class Form_FattCaricoMagazzino
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets Handles clauses in this partial class attach directly to these controls, so
    ''' a handler can be added without wiring it up manually; removing the modifier would break any
    ''' such clause.
    ''' </summary>
    Friend WithEvents txtLibero3 As System.Windows.Forms.TextBox
    Friend WithEvents btnLibero3 As System.Windows.Forms.Button
    Friend WithEvents Label136 As System.Windows.Forms.Label
    Friend WithEvents del_Libero2 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtLibero2 As System.Windows.Forms.TextBox
    Friend WithEvents btnLibero2 As System.Windows.Forms.Button
    Friend WithEvents Label135 As System.Windows.Forms.Label
    Friend WithEvents del_Libero1 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtLibero1 As System.Windows.Forms.TextBox
    Friend WithEvents btnLibero1 As System.Windows.Forms.Button
    Friend WithEvents Label134 As System.Windows.Forms.Label
    ''' <summary>
    ''' These columns define the invoice line grid. Each DataGridView column is addressed by its
    ''' field name, so renaming one means updating every reference to it in code.
    ''' </summary>
    Friend WithEvents IDRiga As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDFattura As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodArticolo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents categoria As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUbicazioneMag As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descrizione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Taglia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Colore As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_ModArticolo As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents UnitàM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AliquotaIVA As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents Quantità As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrzUnit4dec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrzIvaEscl As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrzIvaIncl As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCheckListino As System.Windows.Forms.DataGridViewCheckBoxColumn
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
    Friend WithEvents Magazzino As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents colTipoConto As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents IDTipoConto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CentroDiCosto As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents IDCentroDiCosto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDTaglia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDColore As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDDocIncluso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDTipoDocIncluso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MovimentaMag As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents SerialeLotto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataScadLotto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataProdLotto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Giacenza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDTipologiaArt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colIDMagazzino As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrzUnitarioAcquisto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrzUnitarioAcquistoivato As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblUtente As System.Windows.Forms.Label
    Friend WithEvents lblNumRighe As System.Windows.Forms.Label
    Friend WithEvents lblTotQta As System.Windows.Forms.Label

    ''' <summary>
    ''' Runs before saving. Returns True to continue the save and False to stop it. It decides from
    ''' the original registration date whether the user must be asked about renumbering. Only the
    ''' Yes answer changes the document number.
    ''' </summary>
    Private Function ConfermaCambioAnnoRegistrazione(nuovaDataRegistrazione As Date) As Boolean
        ' The new year is stored before any check, so intAnnoDocumento holds it on every outcome,
        ' Cancel included. The Yes branch relies on it, because it asks for a number in exactly
        ' this year.
        intAnnoDocumento = nuovaDataRegistrazione.Year
        ' When Registra is True, no prompt is shown. OrElse stops evaluation before .Value is
        ' read, so a missing original date never throws. For example, 2024-01-02 moved to
        ' 2024-03-01 returns True silently, while 2023-12-28 moved to 2024-01-03 falls through to
        ' the question.
        If Registra OrElse Not _dataRegistrazioneOriginale.HasValue OrElse _dataRegistrazioneOriginale.Value.Year = nuovaDataRegistrazione.Year Then
            Return True
        End If

        ' The message shows the old and new years and explains the three buttons. The title comes
        ' from the application info. With YesNoCancel, closing the box from its title bar also
        ' returns Cancel.
        Dim risposta = MessageBox.Show(
            "La data di registrazione passa dall'anno " & _dataRegistrazioneOriginale.Value.Year.ToString() & " all'anno " & nuovaDataRegistrazione.Year.ToString() & "." & vbCrLf & "Vuoi assegnare il primo numero disponibile del nuovo anno?" & vbCrLf & "Sì = rinumera, No = conserva il numero, Annulla = interrompe il salvataggio.",
            My.Application.Info.Title,
            MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

        ' Returning False leaves txtNumDoc untouched, so the caller must not save.
        If risposta = DialogResult.Cancel Then
            Return False
        ElseIf risposta = DialogResult.Yes Then
            ' The value is empty when Len2 reports zero length for cmbNr2. Otherwise it is the
            ' trimmed text of the combo.
            Dim nrdoc2 As String = If(VerificaLunghezzaNulla.Len2(cmbNr2.Text) = 0, "", Trim(cmbNr2.Text))
            ' The number returned for the year just set, together with nrdoc2 and
            ' intTipoDocumento, replaces the current document number. CStr turns it into text for
            ' the box.
            txtNumDoc.Text = CStr(Mod_FunzioniSQL.SQL_NuovoNumeroDoc(intAnnoDocumento, nrdoc2, intTipoDocumento))
        End If

        ' Reached on No, which keeps the existing number across the year change, and after a Yes
        ' renumbering. In both cases the save goes ahead.
        Return True
    End Function

End Class
