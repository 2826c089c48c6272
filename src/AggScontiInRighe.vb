''' <summary>
''' Before the form is shown, the caller sets valSconto, strSconto and intTotRIghe and gives it an
''' Owner. The Owner's Name decides which detail grid is updated, and the form closes itself when
''' done.
''' </summary>
Public Class AggScontiInRighe
    Public valSconto As Decimal
    ''' <summary>
    ''' Must be "Sconto 1" to "Sconto 5" to pick a discount column. Any other text writes no
    ''' discount, but each eligible row is still passed to CalcoliInDettagli.
    ''' </summary>
    Public strSconto As String
    ''' <summary>
    ''' Used as the progress bar's Maximum. It must be at least the grid's row count, since
    ''' ProgressBar rejects a Value above Maximum.
    ''' </summary>
    Public intTotRIghe As Integer

    Private Delegate Sub updateProgress(ByVal val As Integer)
    Private Delegate Sub setStatus(ByVal status As Integer)
    Private Delegate Sub UpdateScontiInRiga()
    Private Delegate Sub closeMe()
    Private Delegate Sub message(ByVal i As Integer)
    ''' <summary>
    ''' The delegates below are run with Invoke from the update loop.
    ''' </summary>
    Private up As New updateProgress(AddressOf UpdateValue)
    Private closeForm As New closeMe(AddressOf CloseSplash)
    Private updateStatus As New setStatus(AddressOf WriteLabel)
    ''' <summary>
    ''' A background thread, so it does not keep the process alive.
    ''' </summary>
    Private t As Threading.Thread

    ''' <summary>
    ''' Loading the form starts the update at once.
    ''' </summary>
    Private Sub AggScontiInRighe_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = IconaProgramma()
        AvviaThreadComboBox()
    End Sub

    Private Sub AvviaThreadComboBox()
        t = New Threading.Thread(AddressOf ThreadTask)
        t.IsBackground = True
        t.Start()
    End Sub
    Private Sub ThreadTask()
        AvviaThread()
    End Sub
    ''' <summary>
    ''' Started on the worker thread, where InvokeRequired is True. It then re-enters itself through
    ''' Invoke, so the row loop runs on the UI thread that owns the grids. The worker waits until
    ''' the loop ends.
    ''' </summary>
    Private Sub AvviaThread()

        Try


            If Me.InvokeRequired Then
                Dim update As New UpdateScontiInRiga(AddressOf AvviaThread)
                Me.Invoke(update)
            Else
                Dim i As Integer = 0
                Dim IDRisorsa As Integer
                Dim intIDArticolo As Integer
                ' The four owner forms get the same treatment. The two supplier-side forms also
                ' set colCheckListino. An unrecognised owner name updates nothing and just closes
                ' the form.
                Select Case Owner.Name
                    Case "Form_Documenti"
                        ' RowCount is read on every pass. A grid with no rows skips the loop and
                        ' goes straight to closing.
                        Do Until i = CType(Owner, Form_Documenti).dgDettagli.RowCount
                            With CType(Owner, Form_Documenti).dgDettagli
                                ' An empty IDTipologiaArt counts as 0. Rows whose value is 99 get
                                ' no discount and no recalculation, but are still counted in the
                                ' progress bar.
                                If Len2(.Item("IDTipologiaArt", i).Value) = 0 Then
                                    IDRisorsa = 0
                                Else
                                    IDRisorsa = CInt(.Item("IDTipologiaArt", i).Value)
                                End If
                                ' intIDArticolo is used only by the owners that set
                                ' colCheckListino.
                                intIDArticolo = CInt(.Item("IDarticolo", i).Value)
                            End With

                            If IDRisorsa <> eTipologiaArticolo.Note_Descrizioni_99 Then
                                Select Case strSconto
                                    Case "Sconto 1"
                                        CType(Owner, Form_Documenti).dgDettagli.Item("Sconto1", i).Value = valSconto
                                    Case "Sconto 2"
                                        CType(Owner, Form_Documenti).dgDettagli.Item("Sconto2", i).Value = valSconto
                                    Case "Sconto 3"
                                        CType(Owner, Form_Documenti).dgDettagli.Item("Sconto3", i).Value = valSconto
                                    Case "Sconto 4"
                                        CType(Owner, Form_Documenti).dgDettagli.Item("Sconto4", i).Value = valSconto
                                    Case "Sconto 5"
                                        CType(Owner, Form_Documenti).dgDettagli.Item("Sconto5", i).Value = valSconto

                                End Select

                                ' Each updated row is handed back to the owner's CalcoliInDettagli
                                ' right after its discount cell is written.
                                CType(Owner, Form_Documenti).CalcoliInDettagli(i)

                            End If
                            i = i + 1
                            ' i is already incremented, so the bar shows rows processed. Example:
                            ' with 10 rows the values go 1, 2, … 10.
                            Me.Invoke(up, New Object() {i})

                        Loop
                    Case "FormSkIntervento"
                        Do Until i = CType(Owner, FormSkIntervento).dgDettagli.RowCount
                            With CType(Owner, FormSkIntervento).dgDettagli
                                If Len2(.Item("IDTipologiaArt", i).Value) = 0 Then
                                    IDRisorsa = 0
                                Else
                                    IDRisorsa = CInt(.Item("IDTipologiaArt", i).Value)
                                End If
                                intIDArticolo = CInt(.Item("IDarticolo", i).Value)
                            End With

                            If IDRisorsa <> eTipologiaArticolo.Note_Descrizioni_99 Then
                                Select Case strSconto
                                    Case "Sconto 1"
                                        CType(Owner, FormSkIntervento).dgDettagli.Item("Sconto1", i).Value = valSconto
                                    Case "Sconto 2"
                                        CType(Owner, FormSkIntervento).dgDettagli.Item("Sconto2", i).Value = valSconto
                                    Case "Sconto 3"
                                        CType(Owner, FormSkIntervento).dgDettagli.Item("Sconto3", i).Value = valSconto
                                    Case "Sconto 4"
                                        CType(Owner, FormSkIntervento).dgDettagli.Item("Sconto4", i).Value = valSconto
                                    Case "Sconto 5"
                                        CType(Owner, FormSkIntervento).dgDettagli.Item("Sconto5", i).Value = valSconto

                                End Select

                                CType(Owner, FormSkIntervento).CalcoliInDettagli(i)

                            End If
                            i = i + 1
                            Me.Invoke(up, New Object() {i})

                        Loop

                    Case "Form_FattCaricoMagazzino"
                        Do Until i = CType(Owner, Form_FattCaricoMagazzino).dgDettagli.RowCount
                            With CType(Owner, Form_FattCaricoMagazzino).dgDettagli
                                If Len2(.Item("IDTipologiaArt", i).Value) = 0 Then
                                    IDRisorsa = 0
                                Else
                                    IDRisorsa = CInt(.Item("IDTipologiaArt", i).Value)
                                End If
                                intIDArticolo = CInt(.Item("IDarticolo", i).Value)
                            End With

                            If IDRisorsa <> eTipologiaArticolo.Note_Descrizioni_99 Then
                                Select Case strSconto
                                    Case "Sconto 1"
                                        CType(Owner, Form_FattCaricoMagazzino).dgDettagli.Item("Sconto1", i).Value = valSconto
                                    Case "Sconto 2"
                                        CType(Owner, Form_FattCaricoMagazzino).dgDettagli.Item("Sconto2", i).Value = valSconto
                                    Case "Sconto 3"
                                        CType(Owner, Form_FattCaricoMagazzino).dgDettagli.Item("Sconto3", i).Value = valSconto
                                    Case "Sconto 4"
                                        CType(Owner, Form_FattCaricoMagazzino).dgDettagli.Item("Sconto4", i).Value = valSconto
                                    Case "Sconto 5"
                                        CType(Owner, Form_FattCaricoMagazzino).dgDettagli.Item("Sconto5", i).Value = valSconto

                                End Select

                                CType(Owner, Form_FattCaricoMagazzino).CalcoliInDettagli(i)
                                ' Only rows with a non-zero article ID are marked in
                                ' colCheckListino.
                                If intIDArticolo <> 0 Then CType(Owner, Form_FattCaricoMagazzino).dgDettagli.Item("colCheckListino", i).Value = True
                            End If
                            i = i + 1
                            Me.Invoke(up, New Object() {i})

                        Loop
                    Case ("Form_DDTFornitori")
                        Do Until i = CType(Owner, Form_DDTFornitori).dgDettagli.RowCount
                            With CType(Owner, Form_DDTFornitori).dgDettagli

                                If Len2(.Item("IDTipologiaArt", i).Value) = 0 Then
                                    IDRisorsa = 0
                                Else
                                    IDRisorsa = CInt(.Item("IDTipologiaArt", i).Value)
                                End If
                                intIDArticolo = CInt(.Item("IDarticolo", i).Value)
                            End With

                            If IDRisorsa <> eTipologiaArticolo.Note_Descrizioni_99 Then
                                Select Case strSconto
                                    Case "Sconto 1"
                                        CType(Owner, Form_DDTFornitori).dgDettagli.Item("Sconto1", i).Value = valSconto
                                    Case "Sconto 2"
                                        CType(Owner, Form_DDTFornitori).dgDettagli.Item("Sconto2", i).Value = valSconto
                                    Case "Sconto 3"
                                        CType(Owner, Form_DDTFornitori).dgDettagli.Item("Sconto3", i).Value = valSconto
                                    Case "Sconto 4"
                                        CType(Owner, Form_DDTFornitori).dgDettagli.Item("Sconto4", i).Value = valSconto
                                    Case "Sconto 5"
                                        CType(Owner, Form_DDTFornitori).dgDettagli.Item("Sconto5", i).Value = valSconto

                                End Select

                                CType(Owner, Form_DDTFornitori).CalcoliInDettagli(i)
                                If intIDArticolo <> 0 Then CType(Owner, Form_DDTFornitori).dgDettagli.Item("colCheckListino", i).Value = True
                            End If
                            i = i + 1
                            Me.Invoke(up, New Object() {i})

                        Loop
                End Select
                ' After the last row the form closes itself.
                Me.Invoke(closeForm)

            End If


        Catch ex As Threading.ThreadAbortException
            ' If the thread is aborted, the error state is cleared and the form is still closed.
            Err.Clear()

            Me.Invoke(closeForm)
        End Try

    End Sub
    ''' <summary>
    ''' Maximum is set before Value on every call so the bar's range follows intTotRIghe.
    ''' </summary>
    Private Sub UpdateValue(ByVal val As Integer)

        ProgressBar1.Visible = True
        ProgressBar1.Maximum = intTotRIghe
        ProgressBar1.Value = val

    End Sub

    ''' <summary>
    ''' Example: text "3" with intTotRIghe 10 shows "Stato aggiornamento: 3 / 10".
    ''' </summary>
    Private Sub WriteLabel(ByVal text As String)

        lblAvanzamento.Visible = True
        lblAvanzamento.Text = "Stato aggiornamento: " & text & " / " & intTotRIghe

    End Sub

    ''' <summary>
    ''' Reached through the closeForm delegate at the end of the update or on abort.
    ''' </summary>
    Private Sub CloseSplash()

        Me.Close()

    End Sub
End Class
