Imports System.Windows.Forms

''' <summary>
''' What the user does with the mouse and the keyboard, done on the program's windows as Windows
''' Forms does it (the protected On… methods raise the events the windows handle).
''' </summary>
Public Module Gesti

    Private Const PROTETTO As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance

    ''' <summary>While alive, picks the named entry in the name list the program opens.</summary>
    Public Function ScegliNellElenco(nome As String) As IDisposable
        Return New QuandoSiApre(Of ObveVik.Form_RicercaNominativi)(
            Sub(f)
                f.txtCercaNominativo.Text = nome
                f.dgGrid.CurrentCell = f.dgGrid.Rows(0).Cells(1)
                f.btnOK.PerformClick()
            End Sub)
    End Function

    ''' <summary>Types an article code and its quantity on a document, each confirmed with Enter.</summary>
    Public Sub AggiungiRiga(doc As ObveVik.Form_Documenti, codice As String, qta As String)
        doc.txtCodArticolo.Text = codice
        Premi(doc.txtCodArticolo, Keys.Return)
        doc.txtQta.Text = qta
        Premi(doc.txtQta, Keys.Return)
    End Sub

    ''' <summary>Clicks Registra, confirming the save of a document with VAT-inclusive prices.</summary>
    Public Sub Registra(doc As ObveVik.Form_Documenti)
        Using p As New QuandoSiApre(Of ObveVik.msgConferma)(Sub(f) f.btnSi.PerformClick())
            doc.btnRegistra.PerformClick()
        End Using
        Application.DoEvents()
    End Sub

    ''' <summary>Picks an entry of a drop-down list as the user does (SelectionChangeCommitted).</summary>
    Public Sub ScegliInElenco(c As ComboBox, valore As Object)
        c.SelectedValue = valore
        GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", PROTETTO).Invoke(c, {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    ''' <summary>Clicks a grid cell as the mouse does (current cell, then CellClick).</summary>
    Public Sub ClickCella(cella As DataGridViewCell)
        SuCella(cella, "OnCellClick")
    End Sub

    ''' <summary>Double-clicks a grid cell as the mouse does (current cell, then CellDoubleClick).</summary>
    Public Sub DoppioClic(cella As DataGridViewCell)
        SuCella(cella, "OnCellDoubleClick")
    End Sub

    Private Sub SuCella(cella As DataGridViewCell, evento As String)
        cella.DataGridView.CurrentCell = cella
        GetType(DataGridView).GetMethod(evento, PROTETTO).Invoke(cella.DataGridView, {New DataGridViewCellEventArgs(cella.ColumnIndex, cella.RowIndex)})
        Application.DoEvents()
    End Sub

    ''' <summary>Clicks a control as the mouse does (a check box toggles, then raises Click).</summary>
    Public Sub Clicca(c As Control)
        GetType(Control).GetMethod("OnClick", PROTETTO).Invoke(c, {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    ''' <summary>Sends a key to a control as the keyboard does (KeyDown).</summary>
    Public Sub Premi(c As Control, tasto As Keys)
        GetType(Control).GetMethod("OnKeyDown", PROTETTO).Invoke(c, {New KeyEventArgs(tasto)})
        Application.DoEvents()
    End Sub

    ''' <summary>Lets the program's queued work (awaited loads) run until the condition holds, at most 15 s (a window left open by another test may keep the message loop busy for a while).</summary>
    Public Sub Attendi(condizione As Func(Of Boolean))
        Dim fine = Now.AddSeconds(15)
        Do
            Application.DoEvents()
            If condizione() Then Exit Do
            Threading.Thread.Sleep(20)
        Loop While Now < fine
    End Sub

    ''' <summary>
    ''' Runs apertura (which opens a window of type T, modal or not, as the program does) and runs
    ''' azione on the window once it shows; closes it if azione left it open.
    ''' </summary>
    Public Sub ConFinestra(Of T As Form)(apertura As Action, azione As Action(Of T))
        Dim errore As Exception = Nothing
        Dim fatto As Boolean = False
        Dim finestra As T = Nothing
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                Dim f As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
                If f Is Nothing Then Return
                timer.Stop()
                fatto = True
                finestra = f
                Try
                    azione(f)
                Catch ex As Exception
                    errore = ex
                End Try
                If Not f.IsDisposed AndAlso f.Visible Then f.Close()
            End Sub
        timer.Start()
        Try
            apertura()
            While Not fatto AndAlso Application.OpenForms.OfType(Of T)().Any()
                Application.DoEvents()
            End While
        Finally
            timer.Stop()
            timer.Dispose()
            ' A window closed after ShowDialog is only hidden: it is disposed here, not by the finalizer.
            If finestra IsNot Nothing AndAlso Not finestra.IsDisposed AndAlso Not finestra.Visible Then finestra.Dispose()
        End Try
        If errore IsNot Nothing Then Throw New Exception(GetType(T).Name & ": " & errore.Message, errore)
        Assert.True(fatto, GetType(T).Name & " non si è aperta")
    End Sub

End Module
