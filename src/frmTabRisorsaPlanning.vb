''' <summary>
''' Risorse del planning (TabRisorsePlanning): i tecnici e le altre risorse a cui si assegnano gli
''' appuntamenti, con tipologia, attività o luogo, recapiti, note e il colore con cui compaiono nel
''' planning. Con strTipologia impostata (per esempio "Tecnico Officina Meccanica" dalla scheda di
''' intervento) l'elenco mostra solo quella tipologia e le nuove risorse la prendono. Scegli
''' restituisce l'ID in intElementoSel.
''' </summary>
Public Class frmTabRisorsaPlanning

    ''' <summary>Tipologia delle risorse mostrate e inserite; vuota = tutte.</summary>
    Public strTipologia As String

    Public Sub New()
        InitializeComponent()
        ImpostaTabella("TabRisorsePlanning", "ID", "NominativoRisorsa")
        cmbTipologia.Items.AddRange(New Object() {"Tecnico Officina Meccanica", "Risorsa", "Mezzo", "Luogo"})
        AggiungiCampo("Tipologia", "Tipologia", cmbTipologia)
        AggiungiCampo("AttivitàLuogo", "Attività / luogo", txtAttivitaLuogo)
        AggiungiCampo("Indirizzo", "Indirizzo", txtIndirizzo, False)
        AggiungiCampo("Città", "Città", txtCitta, False)
        AggiungiCampo("Cap", "CAP", txtCap, False)
        AggiungiCampo("Provincia", "Provincia", txtProvincia, False)
        AggiungiCampo("Telefono", "Telefono", txtTelefono)
        AggiungiCampo("Email", "E-mail", txtEmail, False)
        AggiungiCampo("Note", "Note", txtNote, False)
        AggiungiCampo("ColoreAssociatoRisorsa", "Colore", txtColore, False)
        AggiungiControllo("", btnColore)
    End Sub

    ''' <summary>Il riquadro dei campi per aggiungere e modificare le risorse.</summary>
    Public ReadOnly Property panAggiungi As Panel
        Get
            Return tlpCampi
        End Get
    End Property

    Protected Overrides Function CaricaDati() As DataTable
        Filtro = If(Len2(strTipologia) = 0, Nothing, "Tipologia = '" & Apici(Trim(strTipologia)) & "'")
        Return MyBase.CaricaDati()
    End Function

    Protected Overrides Sub PopolaCampi(ByVal riga As DataRow)
        MyBase.PopolaCampi(riga)
        MostraColore()
    End Sub

    Protected Overrides Sub PulisciCampi()
        MyBase.PulisciCampi()
        If Len2(strTipologia) <> 0 Then cmbTipologia.Text = strTipologia
        MostraColore()
    End Sub

    ''' <summary>Il colore, salvato come numero ARGB, fa da sfondo alla sua casella.</summary>
    Private Sub MostraColore()
        Dim intArgb As Integer
        If Integer.TryParse(Trim(txtColore.Text), intArgb) AndAlso intArgb <> 0 Then
            txtColore.BackColor = Color.FromArgb(intArgb)
        Else
            txtColore.BackColor = SystemColors.Control
        End If
    End Sub

    Private Sub btnColore_Click(sender As Object, e As EventArgs) Handles btnColore.Click
        Using dlg As New ColorDialog With {.FullOpen = True}
            If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
            txtColore.Text = dlg.Color.ToArgb().ToString()
            MostraColore()
        End Using
    End Sub

End Class
