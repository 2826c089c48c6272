''' <summary>
''' Ricerca di un conto del piano dei conti (Tab_TipoConto) aperta sotto la casella del conto del
''' form chiamante, senza bloccarlo: scrivendo in txtCercaXDescr l'elenco si restringe (per
''' descrizione che inizia o che contiene il testo, secondo l'opzione della finestra); Invio o il
''' doppio clic scrivono il conto scelto nel chiamante e lo lasciano in intElementoSel; Esc o un
''' clic fuori chiudono senza scelta.
''' </summary>
Public Class dlgPianoConti

    ''' <summary>Form che ha aperto la ricerca; il suo nome sceglie dove va scritto il conto.</summary>
    Private FormAttivo As Form
    Private VoceSelezionata As Boolean
    Private filtraCheContiene As Boolean

    ''' <summary>Da chiamare prima di Show: ricorda il chiamante e carica l'elenco.</summary>
    Public Sub Visualizza(ByVal frm As Form)
        FormAttivo = frm
        filtraCheContiene = (_OpzPredefDlg(Me.Name) <> "opzCheiniziaPerDescr")
        Filtra()
    End Sub

    Private Sub dlgPianoConti_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
    End Sub

    Private Sub dlgPianoConti_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        txtCercaXDescr.Focus()
        txtCercaXDescr.Select(txtCercaXDescr.Text.Length, 0)
    End Sub

    ''' <summary>Conti visibili la cui descrizione inizia con (o contiene) il testo cercato.</summary>
    Public Sub Filtra()
        Dim strTesto As String = Apici(Trim(txtCercaXDescr.Text))
        Dim strSQL As String = "SELECT IDTipoConto, CodConto, Descrizione FROM Tab_TipoConto WHERE (Visibile = 1 OR Visibile IS NULL)"
        If strTesto.Length <> 0 Then
            strSQL &= " AND Descrizione LIKE '" & If(filtraCheContiene, "%", "") & strTesto & "%'"
        End If
        dgElenco.DataSource = DlgTabellaSemplice.PrimaTabella(cl._DataSet(strSQL & " ORDER BY Descrizione", "Tab_TipoConto"))
    End Sub

    Private Sub txtCercaXDescr_TextChanged(sender As Object, e As EventArgs) Handles txtCercaXDescr.TextChanged
        If FormAttivo IsNot Nothing Then Filtra()
    End Sub

    Private Sub txtCercaXDescr_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCercaXDescr.KeyDown
        Select Case e.KeyCode
            Case Keys.Down : dgElenco.Focus()
            Case Keys.Enter : SelezionaVoce()
            Case Keys.Escape : Me.Close()
        End Select
    End Sub

    Private Sub dgElenco_KeyDown(sender As Object, e As KeyEventArgs) Handles dgElenco.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelezionaVoce()
        ElseIf e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub dgElenco_DoubleClick(sender As Object, e As EventArgs) Handles dgElenco.DoubleClick
        SelezionaVoce()
    End Sub

    Private Sub dlgPianoConti_Deactivate(sender As Object, e As EventArgs) Handles MyBase.Deactivate
        If Not IsDisposed Then Me.Close()
    End Sub

    Private Sub dlgPianoConti_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        If VoceSelezionata = False Then intElementoSel = 0
    End Sub

    ''' <summary>
    ''' Il conto della riga corrente va in intElementoSel e nelle caselle del chiamante, come vi
    ''' arriva dal suo pulsante dell'elenco dei conti; poi la ricerca si chiude.
    ''' </summary>
    Sub SelezionaVoce()
        If dgElenco.CurrentRow Is Nothing Then Exit Sub
        Dim intID As Integer = DbInteger(dgElenco.CurrentRow.Cells("IDTipoConto").Value)
        If intID = 0 Then Exit Sub
        Dim strCodice As String = SafeText(dgElenco.CurrentRow.Cells("CodConto").Value).Trim
        Dim strDescrizione As String = SafeText(dgElenco.CurrentRow.Cells("Descrizione").Value).Trim
        VoceSelezionata = True
        intElementoSel = intID

        Select Case FormAttivo.Name
            Case "Form_Movimenti"
                Dim frm As Form_Movimenti = CType(Me.Owner, Form_Movimenti)
                frm.txtIDConto.Text = CStr(intID)
                frm.txtConto.Text = strCodice
                frm.txtDescrizioneConto.Text = strDescrizione
                frm.lblErr.Visible = False
                frm.FiltraRecord()
            Case "Form_Pagamento"
                Dim frm As Form_Pagamento = CType(Me.Owner, Form_Pagamento)
                frm.txtIDConto.Text = CStr(intID)
                frm.txtConto.Text = strCodice
                frm.txtDescrizione.Text = strDescrizione
                frm.lblErr.Visible = False
                frm.FiltraBancaAssociata(intID)
            Case "Form_RegFatture"
                Dim frm As Form_RegFatture = CType(Me.Owner, Form_RegFatture)
                frm.txtIDConto.Text = CStr(intID)
                frm.txtDescrizioneConto.Text = strDescrizione
                frm.txtDescrizione.Text = strDescrizione
                frm.txtImporto.Focus()
            Case "Form_RegNCreditoForn"
                Dim frm As Form_RegNCreditoForn = CType(Me.Owner, Form_RegNCreditoForn)
                frm.txtIDConto.Text = CStr(intID)
                frm.txtDescrizioneConto.Text = strDescrizione
                frm.txtDescrizione.Text = strDescrizione
                frm.txtImporto.Focus()
        End Select
        Me.Close()
    End Sub

End Class
