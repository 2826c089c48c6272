''' <summary>
''' Login riservato agli amministratori (UTENTI.Administrator), sul database indicato dal
''' chiamante in strConnSql; per il resto è la finestra LoginUtente.
''' </summary>
Public Class LoginAmministratore
    Inherits LoginUtente

    Public Sub New()
        MyBase.New()
        SoloAmministratore = True
        Me.Name = "LoginAmministratore"
        Me.Text = "Login amministratore"
        lblTitolo.Text = "Accesso amministratore"
    End Sub

End Class
