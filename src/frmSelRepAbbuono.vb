''' <summary>
''' Scelta del reparto per l'abbuono della vendita al banco: un tasto per ogni reparto di
''' ARTICOLI_REPARTI. Il tasto scelto aggiunge alla vendita (Owner) la riga di abbuono con l'importo
''' digitato sul display, in negativo, con l'IVA del reparto (VBTouch_Screen.InsArticoloreparto).
''' </summary>
Public Class frmSelRepAbbuono

    Private Sub frmSelRepAbbuono_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        Dim ds As DataSet = cl._DataSet("SELECT NumReparto, Descrizione, Aliquota FROM ARTICOLI_REPARTI ORDER BY NumReparto", "ARTICOLI_REPARTI")
        For Each r As DataRow In ds.Tables(0).Rows
            Dim btn As New Button With {
                .Size = New Size(140, 64),
                .BackColor = Color.GhostWhite,
                .FlatStyle = FlatStyle.Popup,
                .Font = New Font("Segoe UI", 9.75!, FontStyle.Bold),
                .Tag = DbInteger(r("NumReparto")),
                .Text = "REPARTO " & DbInteger(r("NumReparto")) & vbCrLf & Trim(SafeText(r("Descrizione"))) & vbCrLf & "IVA " & CInt(DbDecimal(r("Aliquota"))) & " %"}
            AddHandler btn.Click, AddressOf Reparto_Click
            flpReparti.Controls.Add(btn)
        Next
        If flpReparti.Controls.Count = 0 Then lblInfo.Text = "Nessun reparto impostato"
    End Sub

    Private Sub Reparto_Click(sender As Object, e As EventArgs)
        Dim intReparto As Integer = CInt(CType(sender, Button).Tag)
        Dim vb As VBTouch_Screen = TryCast(Owner, VBTouch_Screen)
        If vb IsNot Nothing Then vb.InsArticoloreparto(intReparto, "ABBUONO REPARTO " & intReparto)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

End Class
