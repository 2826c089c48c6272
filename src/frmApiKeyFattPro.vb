''' <summary>
''' Chiave API del servizio FatturaPro, salvata cifrata (CryptoManager) in
''' TAB_PARAMETRI.API_KEY_FATTPRO, dove la legge ModFatturaPro._ApiKeyFattPro.
''' </summary>
Public Class frmApiKeyFattPro

    Private Sub frmApiKeyFattPro_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        lblEsito.Text = ""
        ' On first opening, the column is created and set on every row, so the read below returns
        ' a value rather than nothing.
        If verificaEsistColonnaInDB("TAB_PARAMETRI", "API_KEY_FATTPRO") = 0 Then
            CreaColonnaInDB("TAB_PARAMETRI", "API_KEY_FATTPRO", "nvarchar (200)")
            cl._sql_comando("UPDATE TAB_PARAMETRI SET [API_KEY_FATTPRO] = ''")
        End If
        ' The save writes the same value to every row, so whichever row TOP 1 returns holds the
        ' current key.
        Dim cifrata As String = Trim(cl.sqlScalar_str("SELECT TOP 1 API_KEY_FATTPRO FROM TAB_PARAMETRI"))
        If Len2(cifrata) <> 0 Then
            Try
                txtApiKey.Text = CryptoManager.Decrypt(cifrata)
            Catch ex As Exception
                lblEsito.ForeColor = Color.Red
                lblEsito.Text = "La chiave registrata non è leggibile: inserirla di nuovo."
            End Try
        End If
    End Sub

    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click
        Dim chiave As String = Trim(txtApiKey.Text)
        ' Empty input clears the stored key without encrypting; otherwise the encrypted text is
        ' stored with quotes doubled for the SQL literal.
        Dim valore As String = If(chiave.Length = 0, "", CryptoManager.Encrypt(chiave))
        cl._sql_comando("UPDATE TAB_PARAMETRI SET [API_KEY_FATTPRO] = '" & Replace(valore, "'", "''") & "'")
        lblEsito.ForeColor = Color.DarkGreen
        lblEsito.Text = "Chiave salvata."
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub

End Class
