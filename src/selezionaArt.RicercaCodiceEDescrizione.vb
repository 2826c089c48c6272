Imports System.Xml

Partial Public Class selezionaArt
    Inherits System.Windows.Forms.Form

#Region "Codice e descrizione"

    ''' <summary>
    ''' Con "Filtra in tempo reale" codice e descrizione filtrano a ogni modifica, come le altre
    ''' caselle; senza, accanto alla casella compare "+'Invio' per ricerca" e filtra l'Invio
    ''' (KeyDown). Fermo mentre DocAttivo prepara l'elenco (bitAvviaFiltro).
    ''' </summary>
    Private Sub txtRicerca_TextChanged(sender As Object, e As EventArgs) Handles txtCodArticolo.TextChanged, txtDescrizione.TextChanged
        If bitAvviaFiltro = False Then Exit Sub
        If chkFiltraInTempoReale.Checked = True Then
            FiltraRecord()
        Else
            EtichettaInvio(sender).Visible = (Len2(CType(sender, TextBox).Text) <> 0)
        End If
    End Sub

    ''' <summary>
    ''' Invio filtra; freccia giù passa alla griglia, come nelle altre caselle di codice.
    ''' </summary>
    Private Sub txtRicerca_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodArticolo.KeyDown, txtDescrizione.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            EtichettaInvio(sender).Visible = False
            FiltraRecord()
        ElseIf e.KeyCode = Keys.Down Then
            dgArticolo.Focus()
        End If
    End Sub

    Private Function EtichettaInvio(ByVal txt As Object) As Label
        If txt Is txtCodArticolo Then Return lblInvioPerRicercaCodArt
        Return lblInvioPerRicercaDescr
    End Function

    ''' <summary>
    ''' Senza "combina filtri" scrivere nel codice o nella descrizione toglie gli altri criteri di
    ''' testo, come nelle caselle di barcode, codice sostituito, codice multiplo e fornitore.
    ''' </summary>
    Private Sub txtRicerca_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodArticolo.KeyPress, txtDescrizione.KeyPress
        If opzCombinaFiltri.Checked = False Then
            If sender IsNot txtCodArticolo Then txtCodArticolo.Text = Nothing
            If sender IsNot txtDescrizione Then txtDescrizione.Text = Nothing
            txtBarcode.Text = Nothing
            txtUltimoFornitore.Text = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Un clic seleziona tutto il testo, così la nuova ricerca lo sostituisce; trascinando col
    ''' mouse si seleziona solo una parte.
    ''' </summary>
    Private Sub txtRicerca_MouseDown(sender As Object, e As MouseEventArgs) Handles txtCodArticolo.MouseDown, txtDescrizione.MouseDown
        SelezioneAlClic(sender, e, "MouseDown", drag)
    End Sub
    Private Sub txtRicerca_MouseMove(sender As Object, e As MouseEventArgs) Handles txtCodArticolo.MouseMove, txtDescrizione.MouseMove
        SelezioneAlClic(sender, e, "MouseMove", drag)
    End Sub
    Private Sub txtRicerca_MouseUp(sender As Object, e As MouseEventArgs) Handles txtCodArticolo.MouseUp, txtDescrizione.MouseUp
        SelezioneAlClic(sender, e, "MouseUp", drag)
    End Sub

#End Region

#Region "Menu delle caselle di ricerca"

    ''' <summary>
    ''' Copia e incolla agiscono sulla casella che ha il focus.
    ''' </summary>
    Private Sub CopiaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopiaToolStripMenuItem.Click
        SendKeys.Send("^c")
    End Sub

    Private Sub IncollaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IncollaToolStripMenuItem.Click
        SendKeys.Send("^v")
    End Sub

    ''' <summary>
    ''' Salva come campo da attivare all'apertura (ultimoFocusSelezionato) quello su cui è stato
    ''' aperto il menu.
    ''' </summary>
    Private Sub ImpostaComeUltimoFocusToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImpostaComeUltimoFocusToolStripMenuItem.Click
        Dim cM As ContextMenuStrip = CType(sender, ToolStripItem).Owner
        If cM.SourceControl Is Nothing Then Exit Sub
        _Agg_StatoCampoTesto("UltimoFocus", "selezionaArt", cM.SourceControl.Name)
    End Sub

#End Region

#Region "Griglia"

    ''' <summary>
    ''' Carattere e dimensione delle righe della griglia, salvati sotto il nome del form.
    ''' </summary>
    Private Sub lnkDimCarattere_Click(sender As Object, e As EventArgs) Handles lnkDimCarattere.Click
        Dim frmCarattere As New frmCarattereInDg With {.Owner = Me}
        frmCarattere.ShowDialog()
        dgArticolo.RowsDefaultCellStyle.Font = New Font(_NomeFontInDGrid(Me.Name), CSng(_DimFontInDGrid(Me.Name)), FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' Solo dopo che il form è comparso le modifiche alle colonne sono dell'utente e vanno salvate.
    ''' </summary>
    Private Sub selezionaArt_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        bitAvviSpostamentoColonne = True
    End Sub

    Private Sub dgArticolo_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles dgArticolo.ColumnWidthChanged
        SalvaColonnaInXml(e.Column)
    End Sub

    Private Sub dgArticolo_ColumnDisplayIndexChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles dgArticolo.ColumnDisplayIndexChanged
        SalvaColonnaInXml(e.Column)
    End Sub

    ''' <summary>
    ''' Scrive in Colonne.xml la voce della colonna per il tipo di documento attivo, con i figli
    ''' nell'ordine letto dagli altri (Name, Index, HeaderText, Width, Visible): la crea se manca,
    ''' altrimenti ne aggiorna i valori.
    ''' </summary>
    Private Sub SalvaColonnaInXml(ByVal col As DataGridViewColumn)
        If bitAvviSpostamentoColonne = False OrElse intTipoDocAttivo = 0 Then Exit Sub

        VerificaEsistDirectoryConfigurazione()
        Dim strFile As String = pathCartellaConfig() & "\Colonne.xml"
        Dim xdoc As New XmlDocument
        If System.IO.File.Exists(strFile) Then
            xdoc.Load(strFile)
        Else
            xdoc.AppendChild(xdoc.CreateXmlDeclaration("1.0", "utf-8", "yes"))
            xdoc.AppendChild(xdoc.CreateElement("ColonneDg"))
        End If

        Dim voce As XmlNode = xdoc.SelectSingleNode("/ColonneDg/" & dgArticolo.Name & "[@IDTipoDoc='" & intTipoDocAttivo & "' and @Col='" & col.Name & "']")
        If voce Is Nothing Then
            voce = xdoc.CreateElement(dgArticolo.Name)
            voce.Attributes.Append(xdoc.CreateAttribute("IDTipoDoc")).Value = CStr(intTipoDocAttivo)
            voce.Attributes.Append(xdoc.CreateAttribute("Col")).Value = col.Name
            xdoc.DocumentElement.AppendChild(voce)
        End If

        Dim valori As String(,) = {{"Name", col.Name}, {"Index", CStr(col.DisplayIndex)}, {"HeaderText", col.HeaderText},
                                   {"Width", CStr(col.Width)}, {"Visible", col.Visible.ToString()}}
        For i As Integer = 0 To valori.GetUpperBound(0)
            Dim figlio As XmlNode = voce.SelectSingleNode(valori(i, 0))
            If figlio Is Nothing Then figlio = voce.AppendChild(xdoc.CreateElement(valori(i, 0)))
            figlio.InnerText = valori(i, 1)
        Next
        xdoc.Save(strFile)
    End Sub

#End Region

End Class
