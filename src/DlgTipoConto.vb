''' <summary>
''' Piano dei conti (Tab_TipoConto): codice (mastro e conto), descrizione, tipologia (Ricavo, Costo,
''' Attività, Passività), voci del piano di bilancio (PianoConti_B, _C, _D), codice di
''' contropartita e visibilità. cmbTipologia filtra l'elenco. Scegli restituisce IDTipoConto in
''' intElementoSel e, se il chiamante ha indicato una riga (numRIgaDgFormChiamante), la scrive
''' nella sua griglia con ModificaTipoContoInDg. Un conto usato non si elimina
''' (SQL_ConsentiEliminTipoConto).
''' </summary>
Public Class DlgTipoConto

    ''' <summary>Form che ha aperto la finestra.</summary>
    Public FormChiamante As Form
    ''' <summary>Riga della griglia dettagli del chiamante che riceve il conto; -1 = nessuna.</summary>
    Public numRIgaDgFormChiamante As Integer = -1
    ''' <summary>Tipologia passata a VisualizzaDati, usata quando cmbTipologia è vuota.</summary>
    Private strTipologiaDati As String

    Public Sub New()
        InitializeComponent()
        ImpostaTabella("Tab_TipoConto", "IDTipoConto", "Descrizione")
        MostraColonna("CodConto", "Codice")
        AggiungiCampo("CodConto1", "Mastro", txtCodConto1, False)
        AggiungiCampo("CodConto2", "Conto", txtCodConto2, False)
        AggiungiCampo("Tipologia", "Tipologia", cmbTipologiaConto)
        AggiungiCampo("B", "Sezione del bilancio", cmbLivelloB, False)
        AggiungiCampo("C", "Voce", cmbLivelloC, False)
        AggiungiCampo("D", "Sottovoce", cmbLivelloD, False)
        AggiungiCampo("CodContropartita", "Contropartita", txtCodContropartita)
        AggiungiCampo("Visibile", "", chkVisibile, False)
    End Sub

    ''' <summary>Carica i conti della tipologia ("Ricavo", "Costo" o Nothing per tutti).</summary>
    Public Sub VisualizzaDati(ByVal strTipologia As String)
        strTipologiaDati = strTipologia
        VisTutto()
    End Sub

    Public ReadOnly Property btnScegli As Button
        Get
            Return btnOK
        End Get
    End Property

    Protected Overrides Function CaricaDati() As DataTable
        Dim strTipologia As String = Trim(cmbTipologia.Text)
        If Len2(strTipologia) = 0 Then strTipologia = strTipologiaDati
        If strTipologia = "Attività" OrElse strTipologia = "Passività" Then
            Return PrimaTabella(cl._DataSet("SELECT * FROM Tab_TipoConto WHERE Tipologia = '" & Apici(strTipologia) & "' ORDER BY Descrizione", NomeTabella))
        End If
        Return PrimaTabella(DS_Tab_TipoConto(Nothing, strTipologia))
    End Function

    Private Sub cmbTipologia_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTipologia.SelectedIndexChanged
        If Me.Visible Then VisTutto()
    End Sub

    ''' <summary>Un conto nuovo prende la tipologia del filtro ed è visibile.</summary>
    Protected Overrides Sub PulisciCampi()
        MyBase.PulisciCampi()
        cmbTipologiaConto.Text = cmbTipologia.Text
        chkVisibile.Checked = True
    End Sub

    ''' <summary>
    ''' Il codice è mastro e conto uniti; la tipologia dà la sezione (Patrimoniale per attività e
    ''' passività, Economico per costi e ricavi) e il primo livello del piano (PA, PP, EC).
    ''' </summary>
    Protected Overrides Sub CompletaValori(ByVal valori As Dictionary(Of String, Object))
        valori("CodConto") = SafeText(valori("CodConto1")) & SafeText(valori("CodConto2"))
        valori("SezioneBilancio") = SezioneBilancio(SafeText(valori("Tipologia")))
        valori("A") = LivelloA(SafeText(valori("Tipologia")))
    End Sub

    Private Shared Function SezioneBilancio(ByVal strTipologia As String) As String
        Select Case strTipologia
            Case "Attività", "Passività" : Return "Patrimoniale"
            Case "Costo", "Ricavo" : Return "Economico"
        End Select
        Return ""
    End Function

    Private Shared Function LivelloA(ByVal strTipologia As String) As String
        Select Case strTipologia
            Case "Attività" : Return "PA"
            Case "Passività" : Return "PP"
            Case "Costo", "Ricavo" : Return "EC"
        End Select
        Return ""
    End Function

    ''' <summary>Ogni livello del piano elenca le voci sotto quella scelta al livello precedente.</summary>
    Private Shared Sub PopolaLivello(ByVal cmb As ComboBox, ByVal strSQL As String, ByVal campoID As String, ByVal campoDescr As String)
        cmb.DataSource = Nothing
        cmb.DataSource = PrimaTabella(cl._DataSet(strSQL, "PianoConti"))
        cmb.DisplayMember = campoDescr
        cmb.ValueMember = campoID
        cmb.SelectedIndex = -1
    End Sub

    Private Sub cmbTipologiaConto_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTipologiaConto.SelectedIndexChanged
        PopolaLivello(cmbLivelloB, "SELECT ID_B, LivelloB FROM PianoConti_B WHERE ID_A = '" & LivelloA(cmbTipologiaConto.Text) & "' ORDER BY ID_B", "ID_B", "LivelloB")
    End Sub

    Private Sub cmbLivelloB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLivelloB.SelectedIndexChanged
        PopolaLivello(cmbLivelloC, "SELECT ID_C, LivelloC FROM PianoConti_C WHERE ID_B = '" & DbInteger(ValoreCombo(cmbLivelloB)) & "' ORDER BY ID_C", "ID_C", "LivelloC")
    End Sub

    Private Sub cmbLivelloC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLivelloC.SelectedIndexChanged
        PopolaLivello(cmbLivelloD, "SELECT ID_D, LivelloD FROM PianoConti_D WHERE ID_C = '" & DbInteger(ValoreCombo(cmbLivelloC)) & "' ORDER BY ID_D", "ID_D", "LivelloD")
    End Sub

    Private Shared Function ValoreCombo(ByVal cmb As ComboBox) As Object
        If cmb.SelectedIndex < 0 OrElse Len2(cmb.ValueMember) = 0 Then Return 0
        Return cmb.SelectedValue
    End Function

    Protected Overrides Function ConsentiEliminazione(ByVal intID As Integer) As Boolean
        Return SQL_ConsentiEliminTipoConto(intID)
    End Function

    ''' <summary>Prima di chiudere scrive il conto scelto nella riga del chiamante, se indicata.</summary>
    Public Overrides Sub SelezionaVoce()
        Dim riga As DataRow = RigaCorrente()
        If riga IsNot Nothing AndAlso FormChiamante IsNot Nothing AndAlso numRIgaDgFormChiamante >= 0 AndAlso
           FormChiamante.GetType().GetMethod("ModificaTipoContoInDg") IsNot Nothing Then
            CallByName(FormChiamante, "ModificaTipoContoInDg", CallType.Method, DbInteger(riga("IDTipoConto")), SafeText(riga("Descrizione")).Trim, numRIgaDgFormChiamante)
        End If
        MyBase.SelezionaVoce()
    End Sub

End Class
