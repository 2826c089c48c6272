''' <summary>
''' Associa una modalità di pagamento (TabModalitaPagamento) a ciascuno dei quattro pulsanti di
''' pagamento rapido della vendita al banco, con la scritta del pulsante (17 caratteri al più).
''' Salva scrive in configVbanco.xml (Mod_creaFileCfgVB) e riscrive i pulsanti della vendita (Owner).
''' Un pulsante senza scritta resta libero.
''' </summary>
Public Class dlgPulsantiPagamVB

    ''' <summary>
    ''' Parallel arrays over the four buttons: index i holds button i+1. They are filled in Load,
    ''' and every handler below relies on that, with the same index in both arrays.
    ''' </summary>
    Private txtDescr As TextBox()
    Private txtID As TextBox()

    Private Sub dlgPulsantiPagamVB_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        txtDescr = {txtDescr1, txtDescr2, txtDescr3, txtDescr4}
        txtID = {txtIDModPag1, txtIDModPag2, txtIDModPag3, txtIDModPag4}
        Dim descr As String() = {_MostraDescrTipoPag1(), _MostraDescrTipoPag2(), _MostraDescrTipoPag3(), _MostraDescrTipoPag4()}
        Dim ids As Integer() = {_MostraIDTipoPag1(), _MostraIDTipoPag2(), _MostraIDTipoPag3(), _MostraIDTipoPag4()}
        For i As Integer = 0 To 3
            txtDescr(i).Text = Trim(descr(i))
            ' A stored ID of 0 is shown as an empty box, so a free button shows neither an ID nor
            ' a caption.
            txtID(i).Text = If(ids(i) = 0, "", CStr(ids(i)))
        Next
    End Sub

    ''' <summary>Sceglie la modalità dall'elenco; la scritta proposta è la sua descrizione.</summary>
    Private Sub btnScegli_Click(sender As Object, e As EventArgs) Handles btnScegli1.Click, btnScegli2.Click, btnScegli3.Click, btnScegli4.Click
        ' The index comes from the sender's position in the list, so btnScegli3 gives i = 2 and
        ' one handler serves all four buttons.
        Dim i As Integer = Array.IndexOf({btnScegli1, btnScegli2, btnScegli3, btnScegli4}, sender)
        ' Resetting to 0 keeps a value from an earlier choice from counting as one here. A 0 read
        ' after the call leaves this button unchanged.
        intElementoSel = 0
        AperturaForm.visModPagamento(Me)
        If intElementoSel = 0 Then Exit Sub
        Dim strDescr As String = Trim(cl.sqlScalar_str("SELECT descrizione FROM TabModalitaPagamento WHERE IDModPagamento = " & intElementoSel))
        txtID(i).Text = CStr(intElementoSel)
        ' The caption is cut to 17 characters: a 20-character description keeps only its first 17.
        txtDescr(i).Text = If(strDescr.Length > 17, strDescr.Substring(0, 17), strDescr)
    End Sub

    Private Sub btnTogli_Click(sender As Object, e As EventArgs) Handles btnTogli1.Click, btnTogli2.Click, btnTogli3.Click, btnTogli4.Click
        Dim i As Integer = Array.IndexOf({btnTogli1, btnTogli2, btnTogli3, btnTogli4}, sender)
        txtID(i).Text = Nothing
        txtDescr(i).Text = Nothing
    End Sub

    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click
        For i As Integer = 0 To 3
            ' A caption with no valid ID stops the whole save before anything is written. An ID
            ' with an empty caption passes and is saved as free below.
            If Len2(txtDescr(i).Text) <> 0 AndAlso DbInteger(txtID(i).Text) = 0 Then
                MessageBoxAutoClose.Show("Scegliere la modalità di pagamento del pulsante " & (i + 1) & "!", "attenzione")
                Exit Sub
            End If
        Next
        Dim aggID As Action(Of Integer)() = {AddressOf _AggiornaIDModPag1, AddressOf _AggiornaIDModPag2, AddressOf _AggiornaIDModPag3, AddressOf _AggiornaIDModPag4}
        Dim aggDescr As Action(Of String)() = {AddressOf _AggiornaDescr1, AddressOf _AggiornaDescr2, AddressOf _AggiornaDescr3, AddressOf _AggiornaDescr4}
        For i As Integer = 0 To 3
            ' Only the caption decides whether a button is free: ID 5 with an empty caption is
            ' saved as 0 and "".
            Dim libero As Boolean = (Len2(txtDescr(i).Text) = 0)
            aggID(i)(If(libero, 0, DbInteger(txtID(i).Text)))
            aggDescr(i)(If(libero, "", Trim(txtDescr(i).Text)))
        Next
        ' The sale screen's buttons are reread only when Owner is a VBTouch_Screen; any other
        ' owner gets no refresh.
        Dim vb As VBTouch_Screen = TryCast(Owner, VBTouch_Screen)
        If vb IsNot Nothing Then vb.LetturaPagamPredefiniti()
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

End Class
