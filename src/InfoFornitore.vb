Imports System.Data.SqlClient

''' <summary>
''' Shows one supplier's record read-only; the caller sets intIDFornitore before the form loads.
''' </summary>
Public Class InfoFornitore
    ''' <summary>
    ''' Supplier key used by the query; the default 0 skips loading and leaves every box empty.
    ''' </summary>
    Public intIDFornitore As Integer

    Private Sub InfoFornitore_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()

        If Not intIDFornitore = 0 Then
            VisualizzaFornitore()
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' Cancel is returned because the dialog never changes data.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

#Region "Procedure e funzioni"

    Private Sub VisualizzaFornitore()
        Try

            'Creo e apro la connessione
            Using Connessione As New SqlConnection(strConnServer)
            Connessione.Open()

            'Creo la stringa con la query da passare al database
            Dim strQuery As String = "SELECT * FROM FORNITORI WHERE IDFornitore = @IDFornitore"

            'Creo il comando da inviare al database
            Dim Comando As New SqlCommand(strQuery, Connessione)
            ' The id travels as a parameter rather than in the query text.
            Comando.Parameters.AddWithValue("@IDFornitore", intIDFornitore)

            Dim Lettore As SqlDataReader

            Lettore = Comando.ExecuteReader

            ' The key matches at most one row, so the loop runs once, or never if no row exists,
            ' leaving the boxes blank.
            While Lettore.Read
                ' A NULL column is shown as an empty box.
                Me.IDFornitoreTextBox.Text = Lettore.Item("IDFornitore").ToString()
                Me.CodiceFornitoreTextBox.Text = Lettore.Item("CodiceFornitore").ToString()
                Me.SocietàFTextBox.Text = Lettore.Item("SocietàF").ToString()
                Me.PivaFTextBox.Text = Lettore.Item("PivaF").ToString()
                Me.IndirizzoFTextBox.Text = Lettore.Item("IndirizzoF").ToString()
                Me.CapFTextBox.Text = Lettore.Item("CapF").ToString()
                Me.CittàFTextBox.Text = Lettore.Item("CittàF").ToString()
                Me.ProvinciaFTextBox.Text = Lettore.Item("ProvinciaF").ToString()
                Me.TelefonoFTextBox.Text = Lettore.Item("TelefonoF").ToString()
                Me.CellulareFTextBox.Text = Lettore.Item("CellulareF").ToString()
                Me.FaxFTextBox.Text = Lettore.Item("FaxF").ToString()
                Me.EmailFTextBox.Text = Lettore.Item("EmailF").ToString()
                Me.SitoWebFTextBox.Text = Lettore.Item("SitoWebF").ToString()
                Me.NoteFTextBox.Text = Lettore.Item("NoteF").ToString()
                Me.BancaTextBox.Text = Lettore.Item("Banca").ToString()
                Me.CodIBANTextBox.Text = Lettore.Item("CodIBAN").ToString()
                Me.RiferimentoPersonaTextBox.Text = Lettore.Item("RiferimentoPersona").ToString()
            End While

            'Chiudo il lettore
            Lettore.Close()

            'close connection
            Connessione.Close()
            End Using

        Catch ex As Exception
            ' Any failure (opening the connection, running the query or reading a field) shows
            ' only the message, and the form stays open with whatever was filled.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#End Region

End Class
