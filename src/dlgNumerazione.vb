Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Text
Imports System.Drawing.Printing

Public Class dlgNumerazione
    ''' <summary>
    ''' Set only by SelezionaVoce. The FormClosed handler reads it to decide whether the shared
    ''' intElementoSel keeps the chosen ID or is reset to 0.
    ''' </summary>
    Dim VoceSelezionata As Boolean
    Dim numriga As Integer
    ''' <summary>
    ''' Visualizza replaces this with the calling form. Its Name chooses the branch in Filtra, the
    ''' key handler, ChiudiForm and SelezionaVoce, and those branches cast Me.Owner to the matching
    ''' type, so the form passed here and the Owner must be the same form.
    ''' </summary>
    Dim FormAttivo As New Form
    Dim intIDTipoDocAttivo As Integer
    Dim intIDTipoContatto As Integer
    Dim intIDAnagrafica As Integer
    Dim strTipoFiltro As String
    Dim DSElencoAnagrafica As DataSet
    Dim filtraCheContiene As Boolean

    ''' <summary>
    ''' Owner must be set before the dialog is shown, because its Name is read here. On every
    ''' activation the width is set to 128 for the VAT-deadline owner and to 87 for any other owner,
    ''' which overrides the 81 set at Load.
    ''' </summary>
    Private Sub dlgNumerazione_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        txtCercaXDescr.Focus()
        If Owner.Name = "ScadenzarioIVA" Then
            Me.ClientSize = New System.Drawing.Size(128, 248)
            Exit Sub
        End If
        Me.ClientSize = New System.Drawing.Size(87, 250)

    End Sub

    Private Sub dlgArticoli_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()

        If Owner.Name = "ScadenzarioIVA" Then
            Me.ClientSize = New System.Drawing.Size(128, 248)
            Exit Sub
        End If
        Me.ClientSize = New System.Drawing.Size(81, 248)
    End Sub

    ''' <summary>
    ''' Puts the caret after any text already in the box, so that typing adds to it rather than
    ''' replacing a selection.
    ''' </summary>
    Private Sub dlgNumerazione_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        txtCercaXDescr.Focus()
        txtCercaXDescr.Select(txtCercaXDescr.Text.Length, 0)
    End Sub

    ''' <summary>
    ''' Call this before showing the dialog. Until then FormAttivo is a blank Form, and Filtra would
    ''' take the data-bound branch. The stored default option for this dialog's name sets
    ''' filtraCheContiene, and then the list is loaded once.
    ''' </summary>
    Sub Visualizza(ByVal frm As Form, ByVal intIDTipoDoc As Integer)
        FormAttivo = frm
        intIDTipoDocAttivo = intIDTipoDoc

        If _OpzPredefDlg(Me.Name) = "opzCheiniziaPerDescr" Then
            filtraCheContiene = False
        Else
            filtraCheContiene = True
        End If

        Filtra()
        txtCercaXDescr.Focus()
    End Sub

    ''' <summary>
    ''' The caller reads the global intElementoSel after the dialog closes. Closing without a
    ''' selection (Chiudi button, Escape) leaves it at 0, meaning nothing was chosen.
    ''' </summary>
    Private Sub dlgArticoli_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        If VoceSelezionata = False Then intElementoSel = 0
    End Sub

    Private Sub txtCercaXDescr_GotFocus(sender As Object, e As EventArgs) Handles txtCercaXDescr.GotFocus
        YellowColor(txtCercaXDescr)
    End Sub

    Private Sub txtCercaXDescr_LostFocus(sender As Object, e As EventArgs) Handles txtCercaXDescr.LostFocus
        WhiteColor(txtCercaXDescr)
    End Sub

    ''' <summary>
    ''' Rebuilds the list from the text box. The trimmed text becomes a prefix match, so "FA" gives
    ''' Descrizione LIKE 'FA%', and an empty box lists every series. Any exception is caught here,
    ''' which leaves the grid with its previous content.
    ''' </summary>
    Public Sub Filtra()
        Try
            Dim stb As New StringBuilder

            If Trim(txtCercaXDescr.Text) <> String.Empty Then
                stb.Append(" AND Descrizione LIKE '" & Trim(Apici(txtCercaXDescr.Text)) & "%'")
            End If

            Dim strSql As String
            ' IDNumSec > '0' keeps only rows whose ID is above zero, and the optional prefix
            ' condition is appended before the ordering by description.
            strSql = "SELECT * FROM TabNumerazioneSec WHERE IDNumSec > '0'" & stb.ToString.Substring(0) & " ORDER BY Descrizione"

            Dim ds As New DataSet
            ds = cl._DataSet(strSql, "TabNumerazioneSec")

            If FormAttivo.Name = "ScadenzarioIVA" Then
                ' In this branch the grid is unbound and rows are added by hand, so the old rows
                ' are cleared first or each keystroke would append duplicates.
                dgElenco.Rows.Clear()

                For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                    Dim intIDNumSec As Integer = ds.Tables(0).Rows.Item(i).Item("IDNumSec")
                    Dim strDescrizione As String = Trim(ds.Tables(0).Rows.Item(i).Item("Descrizione"))

                    Dim j As Integer = 0
                    j = dgElenco.RowCount
                    dgElenco.Rows.Add()
                    dgElenco("IDNumSec", j).Value = intIDNumSec
                    dgElenco("Descrizione", j).Value = strDescrizione
                Next

                ' The two filter entries, IDs 1000 and 2000, are added after the database rows.
                ' They therefore always appear last and stay in the list even when the typed
                ' prefix matches no series.
                Dim k As Integer = 0
                k = dgElenco.RowCount
                dgElenco.Rows.Add()
                dgElenco("IDNumSec", k).Value = 1000
                dgElenco("Descrizione", k).Value = "con Numer.Sec."

                Dim l As Integer = 0
                l = dgElenco.RowCount
                dgElenco.Rows.Add()
                dgElenco("IDNumSec", l).Value = 2000
                dgElenco("Descrizione", l).Value = "senza Numer.Sec."

            Else
                ' With column generation off, the bound table shows only the two designer columns,
                ' which are matched through their DataPropertyName.
                dgElenco.AutoGenerateColumns = False
                dgElenco.DataSource = ds
                dgElenco.DataMember = "TabNumerazioneSec"

                DSElencoAnagrafica = ds
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The list is rebuilt from TextChanged, after the pressed key's character reaches the text
    ''' box. Down also copies the typed text into the owner's cmbNr2 for the three non-VAT owners.
    ''' </summary>
    Private Sub txtCercaXDescr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCercaXDescr.KeyDown
        If e.KeyCode = Keys.Down Then
            dgElenco.Focus()

            Select Case FormAttivo.Name
                Case "VBTouch_Screen" : CType(Me.Owner, VBTouch_Screen).cmbNr2.Text = Trim(txtCercaXDescr.Text)
                Case "Form_Documenti" : CType(Me.Owner, Form_Documenti).cmbNr2.Text = Trim(txtCercaXDescr.Text)
                Case "FormSkIntervento" : CType(Me.Owner, FormSkIntervento).cmbNr2.Text = Trim(txtCercaXDescr.Text)
            End Select

        ElseIf e.KeyCode = Keys.Enter Then
            SelezionaVoce()
        ElseIf e.KeyCode = Keys.Escape Then
            ChiudiForm()
        End If

    End Sub

    Private Sub txtCercaXDescr_TextChanged(sender As Object, e As EventArgs) Handles txtCercaXDescr.TextChanged
        Filtra()
    End Sub

    Private Sub dgElenco_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgElenco.KeyDown
        If e.KeyCode = Keys.Enter Then
            SelezionaVoce()
        End If
    End Sub

    ''' <summary>
    ''' Returns focus to cmbNr2 on the invoice, job-sheet or touch-screen owner. A VAT-deadline
    ''' owner matches none of the cases and gets no focus change.
    ''' </summary>
    Sub ChiudiForm()

        Select Case FormAttivo.Name
            Case "VBTouch_Screen" : CType(Me.Owner, VBTouch_Screen).cmbNr2.Focus()
            Case "Form_Documenti" : CType(Me.Owner, Form_Documenti).cmbNr2.Focus()
            Case "FormSkIntervento" : CType(Me.Owner, FormSkIntervento).cmbNr2.Focus()
        End Select
        Me.Close()

    End Sub

    Private Sub dgElencoNominativi_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgElenco.DoubleClick
        SelezionaVoce()
    End Sub

    Private Sub btnConferma_Clicked(ByVal sender As Object, ByVal e As System.Windows.Forms.Button)
        SelezionaVoce()
    End Sub

    ''' <summary>
    ''' An empty grid leaves the dialog open with nothing chosen. Otherwise column 0 (the hidden
    ''' IDNumSec) of the current row goes into the shared intElementoSel. Each owner's cmbNr2 gets
    ''' the chosen description before that owner's follow-up methods run, so they read the new text.
    ''' </summary>
    Sub SelezionaVoce()

        If dgElenco.RowCount = 0 Then
            VoceSelezionata = False
        Else
            VoceSelezionata = True
            numriga = dgElenco.CurrentRow.Index
            intElementoSel = dgElenco.Item(0, numriga).Value

            Select Case FormAttivo.Name
                Case "ScadenzarioIVA"
                    Dim strtxtCercaX As String = Trim(CType(Me.Owner, ScadenzarioIVA).cmbNr2.Text)
                    ' An ID of 0 leaves the owner's own trimmed text in place, with empty text
                    ' becoming Nothing. Any other ID writes the description, so picking ID 1000
                    ' sets "con Numer.Sec." and then refreshes the deadlines.
                    If VariabiliGlobali.intElementoSel = 0 Or VariabiliGlobali.intElementoSel = 0 Then
                        If Len2(strtxtCercaX) = 0 Then
                            CType(Me.Owner, ScadenzarioIVA).cmbNr2.Text = Nothing
                        Else
                            CType(Me.Owner, ScadenzarioIVA).cmbNr2.Text = strtxtCercaX
                        End If
                    Else
                        Dim strDescrizione As String
                        Dim i As Integer = dgElenco.CurrentRow.Index
                        strDescrizione = dgElenco.Item("Descrizione", i).Value
                        CType(Me.Owner, ScadenzarioIVA).cmbNr2.Text = strDescrizione
                        CType(Me.Owner, ScadenzarioIVA).LeggiScadenzeImpostate()

                        CType(Me.Owner, ScadenzarioIVA).cmbNr2_Validating()
                    End If

                Case "Form_Documenti"
                    Dim strtxtCercaX As String = Trim(CType(Me.Owner, Form_Documenti).cmbNr2.Text)
                    If VariabiliGlobali.intElementoSel = 0 Or VariabiliGlobali.intElementoSel = 0 Then
                        If Len2(strtxtCercaX) = 0 Then
                            CType(Me.Owner, Form_Documenti).cmbNr2.Text = Nothing
                        Else
                            CType(Me.Owner, Form_Documenti).cmbNr2.Text = strtxtCercaX
                        End If
                    Else
                        Dim strDescrizione As String
                        Dim i As Integer = dgElenco.CurrentRow.Index
                        strDescrizione = dgElenco.Item("Descrizione", i).Value
                        CType(Me.Owner, Form_Documenti).cmbNr2.Text = strDescrizione
                        CType(Me.Owner, Form_Documenti).cmbNr2_Validated()
                    End If

                Case "FormSkIntervento"
                    Dim strtxtCercaX As String = Trim(CType(Me.Owner, FormSkIntervento).cmbNr2.Text)
                    If VariabiliGlobali.intElementoSel = 0 Or VariabiliGlobali.intElementoSel = 0 Then
                        If Len2(strtxtCercaX) = 0 Then
                            CType(Me.Owner, FormSkIntervento).cmbNr2.Text = Nothing
                        Else
                            CType(Me.Owner, FormSkIntervento).cmbNr2.Text = strtxtCercaX
                        End If
                    Else
                        Dim strDescrizione As String
                        Dim i As Integer = dgElenco.CurrentRow.Index
                        strDescrizione = dgElenco.Item("Descrizione", i).Value
                        CType(Me.Owner, FormSkIntervento).cmbNr2.Text = strDescrizione
                        ' Only the job-sheet owner also receives the series' TipoNumerazione. It
                        ' is looked up by the description text, not by the selected ID.
                        Dim strTipoNSec As String = Trim(cl.sqlScalar_str("SELECT TipoNumerazione FROM TabNumerazioneSec WHERE Descrizione = '" & Apici(strDescrizione) & "'"))
                        CType(Me.Owner, FormSkIntervento).txtTipoNSec.Text = strTipoNSec
                        CType(Me.Owner, FormSkIntervento).cmbNr2_Validated()
                    End If

                Case "VBTouch_Screen"
                    Dim strtxtCercaX As String = Trim(CType(Me.Owner, VBTouch_Screen).cmbNr2.Text)
                    If VariabiliGlobali.intElementoSel = 0 Or VariabiliGlobali.intElementoSel = 0 Then
                        If Len2(strtxtCercaX) = 0 Then
                            CType(Me.Owner, VBTouch_Screen).cmbNr2.Text = Nothing
                        Else
                            CType(Me.Owner, VBTouch_Screen).cmbNr2.Text = strtxtCercaX
                        End If
                    Else
                        Dim strDescrizione As String
                        Dim i As Integer = dgElenco.CurrentRow.Index
                        strDescrizione = dgElenco.Item("Descrizione", i).Value
                        CType(Me.Owner, VBTouch_Screen).cmbNr2.Text = strDescrizione
                        CType(Me.Owner, VBTouch_Screen).cmbNr2_Validating()
                    End If

            End Select

            ' The dialog closes only after a row has been chosen. VoceSelezionata is True at this
            ' point, so FormClosed keeps intElementoSel.
            Close()
        End If

    End Sub

    ''' <summary>
    ''' Closes without selecting. If no earlier selection set VoceSelezionata, FormClosed resets
    ''' intElementoSel to 0.
    ''' </summary>
    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub

    Private Sub btnConferma_Click(sender As Object, e As EventArgs)
        SelezionaVoce()
    End Sub

End Class
