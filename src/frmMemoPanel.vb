Imports System.Xml

''' <summary>
''' Nota adesiva del pannello dei preferiti della finestra principale: un form senza bordi inserito
''' nel pannello (TopLevel False), il cui Name è l'ID della nota in
''' Configurazione\NotePanPreferiti.xml. Si sposta trascinando la barra in alto, si ridimensiona
''' dalla striscia in basso, cambia colore e si elimina con i due pulsanti. Con avviaSalvataggio a
''' True (il pannello lo imposta dopo averla creata) testo, posizione, dimensione e colore sono
''' riscritti nella nota del file.
''' </summary>
Public Class frmMemoPanel

    Public avviaSalvataggio As Boolean

    Dim puntoPresa As Point
    Dim bitSposta As Boolean
    Dim bitRidimensiona As Boolean

    Private Function PercorsoFileNote() As String
        Return My.Application.Info.DirectoryPath & "\Configurazione\NotePanPreferiti.xml"
    End Function

    ''' <summary>
    ''' Riscrive la nota con ID = Name: TestoNota, Location "x,y", Dimensione "larghezza,altezza" e
    ''' colore (ARGB del fondo del testo).
    ''' </summary>
    Public Sub SalvaNota()
        If Not avviaSalvataggio Then Exit Sub
        If Not IO.File.Exists(PercorsoFileNote()) Then Exit Sub
        Dim xdoc As New XmlDocument
        xdoc.Load(PercorsoFileNote())
        Dim nota As XmlNode = xdoc.SelectSingleNode("Note/nota[@ID='" & Name & "']")
        If nota Is Nothing Then Exit Sub
        ImpostaFiglio(xdoc, nota, "TestoNota", txtTestoNota.Text)
        ImpostaFiglio(xdoc, nota, "Location", Location.X & "," & Location.Y)
        ImpostaFiglio(xdoc, nota, "Dimensione", Width & "," & Height)
        ImpostaFiglio(xdoc, nota, "colore", txtTestoNota.BackColor.ToArgb.ToString)
        xdoc.Save(PercorsoFileNote())
    End Sub

    Private Sub ImpostaFiglio(ByVal xdoc As XmlDocument, ByVal nota As XmlNode, ByVal strNome As String, ByVal strValore As String)
        Dim nodo As XmlNode = nota.SelectSingleNode(strNome)
        If nodo Is Nothing Then
            nodo = xdoc.CreateElement(strNome)
            nota.AppendChild(nodo)
        End If
        nodo.InnerText = strValore
    End Sub

    Private Sub txtTestoNota_Leave(sender As Object, e As EventArgs) Handles txtTestoNota.Leave
        SalvaNota()
    End Sub

    Private Sub txtTestoNota_TextChanged(sender As Object, e As EventArgs) Handles txtTestoNota.TextChanged
        SalvaNota()
    End Sub

    Private Sub panBarra_MouseDown(sender As Object, e As MouseEventArgs) Handles panBarra.MouseDown
        If e.Button <> MouseButtons.Left Then Exit Sub
        bitSposta = True
        puntoPresa = e.Location
        BringToFront()
    End Sub

    Private Sub panBarra_MouseMove(sender As Object, e As MouseEventArgs) Handles panBarra.MouseMove
        If bitSposta Then Location = New Point(Left + e.X - puntoPresa.X, Top + e.Y - puntoPresa.Y)
    End Sub

    Private Sub panBarra_MouseUp(sender As Object, e As MouseEventArgs) Handles panBarra.MouseUp
        If bitSposta Then
            bitSposta = False
            SalvaNota()
        End If
    End Sub

    Private Sub panRidimensiona_MouseDown(sender As Object, e As MouseEventArgs) Handles panRidimensiona.MouseDown
        If e.Button <> MouseButtons.Left Then Exit Sub
        bitRidimensiona = True
        puntoPresa = e.Location
    End Sub

    Private Sub panRidimensiona_MouseMove(sender As Object, e As MouseEventArgs) Handles panRidimensiona.MouseMove
        If bitRidimensiona Then Size = New Size(Math.Max(MinimumSize.Width, e.X + panRidimensiona.Left), Math.Max(MinimumSize.Height, Height + e.Y - puntoPresa.Y))
    End Sub

    Private Sub panRidimensiona_MouseUp(sender As Object, e As MouseEventArgs) Handles panRidimensiona.MouseUp
        If bitRidimensiona Then
            bitRidimensiona = False
            SalvaNota()
        End If
    End Sub

    Private Sub btnColore_Click(sender As Object, e As EventArgs) Handles btnColore.Click
        ColorDialog1.Color = txtTestoNota.BackColor
        If ColorDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        txtTestoNota.BackColor = ColorDialog1.Color
        SalvaNota()
    End Sub

    ''' <summary>Dopo conferma toglie la nota dal file e dal pannello.</summary>
    Private Sub btnElimina_Click(sender As Object, e As EventArgs) Handles btnElimina.Click
        If MessageBox.Show("Eliminare la nota?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        If IO.File.Exists(PercorsoFileNote()) Then
            Dim xdoc As New XmlDocument
            xdoc.Load(PercorsoFileNote())
            Dim nota As XmlNode = xdoc.SelectSingleNode("Note/nota[@ID='" & Name & "']")
            If nota IsNot Nothing Then
                nota.ParentNode.RemoveChild(nota)
                xdoc.Save(PercorsoFileNote())
            End If
        End If
        Close()
        Dispose()
    End Sub

End Class
