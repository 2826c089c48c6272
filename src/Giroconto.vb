''' <summary>
''' Giroconto tra la cassa e le banche dell'azienda (o tra due banche): una sola operazione scritta
''' in prima nota come due movimenti, l'uscita da dove si preleva e l'entrata dove si versa, con i
''' conti di giroconto delle impostazioni (TAB_PARAMETRI CodContoUCassa, CodContoUBanca,
''' CodContoECassa, CodContoEBanca; in mancanza i conti di contropartita UCASSA, UBANCA, ECASSA,
''' EBANCA). Le due righe portano CodContropartita GIRO e lo stesso IDDocumento negativo (meno l'ID
''' dell'uscita), così non si confondono con i movimenti dei documenti e si leggono, modificano ed
''' eliminano insieme.
''' </summary>
Public Class Giroconto

    ''' <summary>
    ''' The form given to NuovoMovimento. After a save or delete it is refreshed when it is a
    ''' PrimaNotaContabile.
    ''' </summary>
    Private FormChiamante As Form
    ''' <summary>IDDocumento (negativo) delle due righe del giroconto mostrato; 0 per uno nuovo.</summary>
    Private intCollegamento As Integer

    Private Sub Giroconto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        ' popolaComboBox must already have filled the combos, otherwise MostraConti finds no
        ' selection and clears the label.
        MostraConti()
    End Sub

    ''' <summary>
    ''' Both combos get the same list of cash and bank entries, keyed by Chiave.
    ''' </summary>
    Public Sub popolaComboBox()
        PopolaCombo(cmbDa, TabellaCasseBanche(False), "Descrizione", "Chiave")
        PopolaCombo(cmbA, TabellaCasseBanche(False), "Descrizione", "Chiave")
    End Sub

    ''' <summary>Nuovo giroconto di oggi: di norma dalla cassa alla prima banca.</summary>
    Public Sub NuovoMovimento(ByVal frm As Form)
        FormChiamante = frm
        intCollegamento = 0
        dteData.Value = DataNow.Date
        If cmbDa.Items.Count > 0 Then cmbDa.SelectedIndex = 0
        ' With only one entry, cmbA keeps its current selection, and saving is then refused
        ' because source and destination coincide.
        If cmbA.Items.Count > 1 Then cmbA.SelectedIndex = 1
        txtImporto.Text = ""
        txtDescrizione.Text = ""
        btnElimina.Visible = False
    End Sub

    ''' <summary>Mostra il giroconto di cui intIDPrimaNotaC è una delle due righe.</summary>
    Public Sub VisualizzaMovimentocontabile(ByVal intIDPrimaNotaC As Integer)
        ' The IDDocumento of the clicked row is the link that both transfer rows share.
        Dim intLink As Integer = cl._sqlScalar_int("SELECT IDDocumento FROM TabPrimaNotaContabile WHERE IDPrimaNotaContabile = '" & intIDPrimaNotaC & "'", Nothing)
        Dim dt As DataTable = RigheGiroconto(intLink)
        ' Only a negative link with matching GIRO rows counts as a transfer. A row of an ordinary
        ' document, with a link of 0 or more, is refused.
        If intLink >= 0 OrElse dt.Rows.Count = 0 Then
            MessageBox.Show("Giroconto non trovato.", "Giroconto", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        intCollegamento = intLink
        ' The row with a non-zero Uscite is the withdrawal and supplies amount, date and
        ' description. The other row only supplies the destination.
        For Each rw As DataRow In dt.Rows
            Dim strChiave As String = ChiaveCassaBanca(SafeText(rw("AccreditoIn")), DbInteger(rw("IDBanca")))
            If DbDecimal(rw("Uscite")) <> 0D Then
                ScegliInCombo(cmbDa, strChiave)
                txtImporto.Text = DbDecimal(rw("Uscite")).ToString("0.00")
                ImpostaDateTimePickerSicura(dteData, rw("Data"))
                txtDescrizione.Text = SafeText(rw("Operazione")).Trim
            Else
                ScegliInCombo(cmbA, strChiave)
            End If
        Next
        btnElimina.Visible = True
    End Sub

    Private Shared Function RigheGiroconto(ByVal intLink As Integer) As DataTable
        Return DlgTabellaSemplice.PrimaTabella(cl._DataSet("SELECT * FROM TabPrimaNotaContabile WHERE IDDocumento = '" & intLink & "' AND TipoDocumento = 0 AND CodContropartita = '" &
                                                           CODICE_GIROCONTO & "' ORDER BY IDPrimaNotaContabile", "TabPrimaNotaContabile"))
    End Function

    ''' <summary>
    ''' Conto di giroconto per un'uscita o un'entrata di cassa o banca: quello delle impostazioni,
    ''' cercato per codice di contropartita e poi per codice conto, o il conto di contropartita
    ''' predefinito (per esempio UCASSA).
    ''' </summary>
    Private Shared Function ContoGiroconto(ByVal bitUscita As Boolean, ByVal strAccreditoIn As String) As Integer
        ' Any AccreditoIn other than "Banca" is treated as cash.
        Dim strSuffisso As String = If(strAccreditoIn = "Banca", "Banca", "Cassa")
        ' For example, a withdrawal from a bank reads column CodContoUBanca.
        Dim strColonna As String = "CodConto" & If(bitUscita, "U", "E") & strSuffisso
        Dim strCodice As String = Trim(cl.sqlScalar_str("SELECT " & strColonna & " FROM TAB_PARAMETRI"))
        ' The configured code is tried first as a counterpart code, then as a CodConto of
        ' Tab_TipoConto, and last the default counterpart such as UBANCA is used. If all three
        ' fail the result is 0.
        Dim intID As Integer = IDContoPerContropartita(strCodice)
        If intID = 0 AndAlso Len2(strCodice) <> 0 Then
            intID = cl._sqlScalar_int("SELECT IDTipoConto FROM Tab_TipoConto WHERE CodConto = '" & Apici(strCodice) & "'", Nothing)
        End If
        If intID = 0 Then intID = IDContoPerContropartita(If(bitUscita, "U", "E") & strSuffisso.ToUpperInvariant)
        Return intID
    End Function

    Private Shared Function NomeConto(ByVal intID As Integer) As String
        ' An account ID of 0 is only shown as "(nessun conto)". Saving still goes ahead with it.
        If intID = 0 Then Return "(nessun conto)"
        Return Trim(cl.sqlScalar_str("SELECT Descrizione FROM Tab_TipoConto WHERE IDTipoConto = '" & intID & "'"))
    End Function

    ''' <summary>Dice quali conti riceveranno i due movimenti.</summary>
    Private Sub MostraConti()
        Dim da As DataRowView = RigaCombo(cmbDa)
        Dim a As DataRowView = RigaCombo(cmbA)
        If da Is Nothing OrElse a Is Nothing Then
            lblConti.Text = ""
            Exit Sub
        End If
        lblConti.Text = "Uscita: " & NomeConto(ContoGiroconto(True, SafeText(da("AccreditoIn")))) & vbCrLf &
                        "Entrata: " & NomeConto(ContoGiroconto(False, SafeText(a("AccreditoIn"))))
    End Sub

    Private Sub Combo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDa.SelectedIndexChanged, cmbA.SelectedIndexChanged
        ' While the form is hidden (still being filled) the account lookups are skipped. Load runs
        ' them once when it is shown.
        If Me.Visible Then MostraConti()
    End Sub

    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click
        Dim da As DataRowView = RigaCombo(cmbDa)
        Dim a As DataRowView = RigaCombo(cmbA)
        If da Is Nothing OrElse a Is Nothing Then
            MessageBox.Show("Scegliere da dove si preleva e dove si versa.", "Giroconto", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If SafeText(da("Chiave")) = SafeText(a("Chiave")) Then
            MessageBox.Show("Il prelievo e il versamento devono riguardare due conti diversi.", "Giroconto", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Zero, negative or unreadable amounts are refused just below.
        Dim decImporto As Decimal = ImportoDaTesto(txtImporto.Text)
        If decImporto <= 0D Then
            MessageBox.Show("Inserire l'importo del giroconto.", "Giroconto", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtImporto.Focus()
            Exit Sub
        End If

        Dim dataMov As Date = dteData.Value.Date
        Dim strDescrizione As String = Trim(txtDescrizione.Text)
        If strDescrizione.Length = 0 Then strDescrizione = "Giroconto da " & SafeText(da("Descrizione")) & " a " & SafeText(a("Descrizione"))

        ' Una modifica sostituisce le due righe del giroconto.
        If intCollegamento < 0 Then SQL_DeleteInTabPrimaNotaCont(0, Nothing, CStr(intCollegamento), "0")

        ' The withdrawal is written before the deposit, so UltimoMovimentoPrimaNota returns their
        ' IDs in that order.
        SQL_RegistraPrimaNOtaContabile("Uscita", dataMov, strDescrizione, decImporto, "Giroconto", intIDUtenteConnesso, DbInteger(da("IDBanca")), SafeText(da("NomeBanca")),
                                       dataMov.Year, 0, SafeText(da("AccreditoIn")), 0, 0, 0, "", ContoGiroconto(True, SafeText(da("AccreditoIn"))), decImporto,
                                       "Giroconto", "", 0, 0D, 0D, False)
        Dim intIDUscita As Integer = UltimoMovimentoPrimaNota()
        SQL_RegistraPrimaNOtaContabile("Entrata", dataMov, strDescrizione, decImporto, "Giroconto", intIDUtenteConnesso, DbInteger(a("IDBanca")), SafeText(a("NomeBanca")),
                                       dataMov.Year, 0, SafeText(a("AccreditoIn")), 0, 0, 0, "", ContoGiroconto(False, SafeText(a("AccreditoIn"))), decImporto,
                                       "Giroconto", "", 0, 0D, 0D, False)
        Dim intIDEntrata As Integer = UltimoMovimentoPrimaNota()
        ' For example, withdrawal 120 and deposit 121 both get IDDocumento -120 and
        ' CodContropartita GIRO. The link is written only when the deposit's ID is higher than the
        ' withdrawal's.
        If intIDUscita > 0 AndAlso intIDEntrata > intIDUscita Then
            cl._sql_comando("UPDATE TabPrimaNotaContabile SET IDDocumento = '" & -intIDUscita & "', CodContropartita = '" & CODICE_GIROCONTO &
                            "' WHERE IDPrimaNotaContabile IN ('" & intIDUscita & "', '" & intIDEntrata & "')")
        End If
        AggiornaChiamante()
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnElimina_Click(sender As Object, e As EventArgs) Handles btnElimina.Click
        ' A new, unsaved transfer has nothing to delete.
        If intCollegamento >= 0 Then Exit Sub
        If MessageBox.Show("Eliminare il giroconto (le due righe della prima nota)?", "Giroconto", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        SQL_DeleteInTabPrimaNotaCont(0, Nothing, CStr(intCollegamento), "0")
        AggiornaChiamante()
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub AggiornaChiamante()
        If TypeOf FormChiamante Is PrimaNotaContabile Then DirectCast(FormChiamante, PrimaNotaContabile).Filtra()
        ' The owner is refreshed too, unless it is the same form already refreshed above.
        If TypeOf Me.Owner Is PrimaNotaContabile AndAlso Me.Owner IsNot FormChiamante Then DirectCast(Me.Owner, PrimaNotaContabile).Filtra()
    End Sub

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    Private Sub Campo_GotFocus(sender As Object, e As EventArgs) Handles txtImporto.GotFocus, txtDescrizione.GotFocus
        YellowColor(DirectCast(sender, Control))
    End Sub

    Private Sub Campo_LostFocus(sender As Object, e As EventArgs) Handles txtImporto.LostFocus, txtDescrizione.LostFocus
        WhiteColor(DirectCast(sender, Control))
    End Sub

End Class
