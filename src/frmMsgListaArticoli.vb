''' <summary>
''' Lists the items of _collectionElementi in a numbered read-only box and reports the user's choice
''' back to the owner form. Before showing it, the caller must set _collectionElementi and
''' _nomeFormPadre and give the form an Owner, because Load reads Me.Owner.Name and both buttons
''' cast Me.Owner to the type named by _nomeFormPadre. Conferma writes 1 and Chiudi writes 0 into
''' the owner's InserisciOk, then the form closes.
''' </summary>
Public Class frmMsgListaArticoli
    Public _collectionElementi As New Collection
    Public _nomeFormPadre As String
    Private strElenco As String
    Private strElencoNominativi As String
    Private Sub frmMsgListaArticoli_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()

        Dim nEl As Integer = 1
        If _nomeFormPadre = "Form_Documenti" Or _nomeFormPadre = "VBTouch_Screen" Or _nomeFormPadre = "FormSkIntervento" Then
            For Each obj_item In _collectionElementi
                strElenco = strElenco & nEl & ") " & obj_item & vbNewLine
                nEl += 1
            Next
        ElseIf _nomeFormPadre = "frmBarcode" Then
            For Each obj_item In _collectionElementi
                ' For frmBarcode the items stay on one line, so two items give "1)A 2)B ".
                strElenco = strElenco & nEl & ")" & obj_item & " "
                nEl += 1
            Next
        End If

        ' This check uses the owner's name, not _nomeFormPadre, and numbering continues from nEl.
        If Me.Owner.Name = "FrmEsportaRIBA" Then
            For Each obj_item In _collectionElementi
                strElenco = strElenco & nEl & ") " & obj_item & " " & vbNewLine & vbNewLine
                nEl += 1
            Next
        End If

        txtLista.Text = strElenco
    End Sub

    Private Sub btnEsci_Click(sender As Object, e As EventArgs) Handles btnEsci.Click
        ' For any other parent name, InserisciOk is left unchanged and the form only closes.
        If _nomeFormPadre = "Form_Documenti" Then
            DirectCast(Me.Owner, Form_Documenti).InserisciOk = 0
        ElseIf _nomeFormPadre = "FormSkIntervento" Then
            DirectCast(Me.Owner, FormSkIntervento).InserisciOk = 0
        ElseIf _nomeFormPadre = "VBTouch_Screen" Then
            DirectCast(Me.Owner, VBTouch_Screen).InserisciOk = 0
        End If
        Me.Close()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If _nomeFormPadre = "Form_Documenti" Then
            DirectCast(Me.Owner, Form_Documenti).InserisciOk = 1
        ElseIf _nomeFormPadre = "FormSkIntervento" Then
            DirectCast(Me.Owner, FormSkIntervento).InserisciOk = 1
        ElseIf _nomeFormPadre = "VBTouch_Screen" Then
            DirectCast(Me.Owner, VBTouch_Screen).InserisciOk = 1
        End If
        Me.Close()
    End Sub
End Class
