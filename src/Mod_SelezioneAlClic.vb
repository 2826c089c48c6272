''' <summary>
''' Caselle di ricerca degli elenchi articoli: un clic seleziona tutto il testo, così la nuova
''' ricerca lo sostituisce; trascinando col tasto sinistro si seleziona solo una parte. Il form
''' tiene lo stato del trascinamento (drag) e chiama SelezioneAlClic da MouseDown, MouseMove e
''' MouseUp della casella.
''' </summary>
Module Mod_SelezioneAlClic

    Public Sub SelezioneAlClic(ByVal txt As TextBox, ByVal e As MouseEventArgs, ByVal strEvento As String, ByRef drag As Boolean)
        Select Case strEvento
            Case "MouseDown"
                drag = False
            Case "MouseMove"
                If e.Button = MouseButtons.Left Then drag = True
            Case "MouseUp"
                If drag = False Then txt.SelectAll()
                drag = False
        End Select
    End Sub

End Module
