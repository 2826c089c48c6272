''' <summary>
''' Credenziali del database remoto e indirizzo del servizio web per la sincronizzazione tra sedi,
''' salvate in ConfigGenerale.xml (_LoginSQL / _Agg_LoginSQL). _OwnerMenu è True quando la finestra
''' è aperta dal menu; False quando la apre il controllo delle credenziali prima della
''' sincronizzazione, che poi chiude il programma.
''' </summary>
Public Class frmCredSQL

    Public _OwnerMenu As Boolean

    Private Sub frmCredSQL_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        txtDbName.Text = _LoginSQL("dbname")
        txtDbHost.Text = _LoginSQL("dbhost")
        txtUser.Text = _LoginSQL("user")
        txtPass.Text = _LoginSQL("pass")
        txtURLServiceWeb.Text = _LoginSQL("URLServiceWeb")
    End Sub

    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click
        _Agg_LoginSQL("dbname", Trim(txtDbName.Text))
        _Agg_LoginSQL("dbhost", Trim(txtDbHost.Text))
        _Agg_LoginSQL("user", Trim(txtUser.Text))
        _Agg_LoginSQL("pass", txtPass.Text)
        _Agg_LoginSQL("URLServiceWeb", Trim(txtURLServiceWeb.Text))
        If _OwnerMenu Then
            MessageBox.Show("Credenziali salvate.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("Credenziali salvate." & vbCrLf & "Riavviare il programma per avviare la sincronizzazione.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        Me.Close()
    End Sub

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

End Class
