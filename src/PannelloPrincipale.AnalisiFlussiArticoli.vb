Imports System.Threading
Imports System.IO

Partial Public Class PannelloPrincipale
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks the years in pairs and, for every row of dgAndamentoRicavo, compares the "colRicavo"
    ''' cell of the earlier year with the later one, setting an up, down or equal icon on the later
    ''' year's cell. The first year's column never gets an icon. Example: years 2021, 2022, 2023 and
    ''' a row with 100, 150, 150 gives up on 2022 and equal on 2023. Every compared cell must be a
    ''' TextAndImageCell or the CType fails.
    ''' </summary>
    Public Sub ConfrontaValoriRicavo(ByVal ArrayAnni As ArrayList)
        Dim z As Integer = 0
        ' The For Each only counts turns; z does the indexing and the loop leaves as soon as z
        ' reaches Count, so with zero or one year nothing is compared.
        For Each valore In ArrayAnni
            Dim PrecedenteColValore As String = "colRicavo" & ArrayAnni.Item(z)
            z = z + 1
            If z = ArrayAnni.Count Then Exit Sub
            Dim ColValore As String = "colRicavo" & ArrayAnni.Item(z)
            For Each Riga As DataGridViewRow In dgAndamentoRicavo.Rows
                ' Cell values are compared as Object through late binding, and each run overwrites
                ' the icon set by the previous one.
                If (Riga.Cells.Item(PrecedenteColValore).Value < Riga.Cells.Item(ColValore).Value) Then
                    CType(Riga.Cells.Item(ColValore), TextAndImageCell).Image = My.Resources.up_20px
                ElseIf (Riga.Cells.Item(PrecedenteColValore).Value > Riga.Cells.Item(ColValore).Value) Then
                    CType(Riga.Cells.Item(ColValore), TextAndImageCell).Image = My.Resources.down_20px
                ElseIf (Riga.Cells.Item(PrecedenteColValore).Value = Riga.Cells.Item(ColValore).Value) Then
                    CType(Riga.Cells.Item(ColValore), TextAndImageCell).Image = My.Resources.equal_sign_20px
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' The wait form and wait cursor are shown before the analysis and removed after the call
    ''' returns.
    ''' </summary>
    Private Sub BtnAnalizza_Click(sender As Object, e As EventArgs) Handles BtnAnalizza.Click
        Attendere.Show()
        Me.Cursor = Cursors.WaitCursor
        AndamentoPerAnnoVenditaArticoli()
        Attendere.Close()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' While the code field reports zero length from Len2, every key only keeps focus there, so
    ''' Enter on an empty field never starts an analysis.
    ''' </summary>
    Private Sub txtCodArticolo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodArticolo.KeyDown
        If VerificaLunghezzaNulla.Len2(txtCodArticolo.Text) = 0 Then
            txtCodArticolo.Focus()
            Exit Sub
        End If
        ' Only Enter runs the analysis, the same way as the Analizza button.
        If e.KeyCode = Keys.Enter Then
            Attendere.Show()
            Me.Cursor = Cursors.WaitCursor
            AndamentoPerAnnoVenditaArticoli()
            Attendere.Close()
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the code field: an empty description blocks the analysis and only Enter starts
    ''' it.
    ''' </summary>
    Private Sub txtDescrizione_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDescrizione.KeyDown
        If VerificaLunghezzaNulla.Len2(txtDescrizione.Text) = 0 Then
            txtDescrizione.Focus()
            Exit Sub
        End If
        If e.KeyCode = Keys.Enter Then
            Attendere.Show()
            Me.Cursor = Cursors.WaitCursor
            AndamentoPerAnnoVenditaArticoli()
            Attendere.Close()
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub opzRaggruppaPerArticolo_Click(sender As Object, e As EventArgs) Handles opzRaggruppaPerArticolo.Click
        ' Per-article grouping is the only mode in which the code and description filters can be
        ' typed.
        PanelFiltriArt.Enabled = True
    End Sub

    Private Sub opzRaggruppaPerCategoria_Click(sender As Object, e As EventArgs) Handles opzRaggruppaPerCategoria.Click
        ' Per-category grouping disables the filter panel and clears both fields so no filter text
        ' remains in the disabled fields.
        PanelFiltriArt.Enabled = False
        txtCodArticolo.Text = Nothing
        txtDescrizione.Text = Nothing
    End Sub

    ''' <summary>
    ''' Export needs rows in the sales grid; otherwise the user is told to run the analysis first.
    ''' </summary>
    Private Sub btnEsportaAnalisi_Click(sender As Object, e As EventArgs) Handles btnEsportaAnalisi.Click
        If dgArticoliAndamentoVendita.RowCount > 0 Then
            Dim saveFileDialog1 As New SaveFileDialog()
            saveFileDialog1.FileName = "Analisi vendite"
            saveFileDialog1.Filter = "csv files (*.csv)|*.csv"
            saveFileDialog1.FilterIndex = 1

            saveFileDialog1.Title = "Salva il file in: "

            If saveFileDialog1.ShowDialog() = DialogResult.OK Then
                Dim Path As String = saveFileDialog1.FileName
                ' The grid's DataSource is passed where a DataTable is expected, so the grid must
                ' be bound to a DataTable for this call.
                If ExpCsv(dgArticoliAndamentoVendita.DataSource, Path, True) Then
                    MessageBoxAutoClose.Show("Esportazione Dati completata!", "Info")
                End If
            End If
        Else
            MessageBoxAutoClose.Show("Avviare analisi", "Attenzione")
        End If
    End Sub

    ''' <summary>
    ''' Writes one UTF-8 file in two sections: a title, an optional header of the DataTable's column
    ''' names and one line per DataRow; then two blank lines, a second title, the revenue grid's
    ''' header texts and its selected rows. Values are joined with ";" and CR and LF are stripped
    ''' from each finished line. Returns True when everything is written, otherwise shows the
    ''' exception message and returns False.
    ''' </summary>
    Function ExpCsv(ByVal dt As DataTable, ByVal CsvPathAndFileName As String, ByVal ColumnsHeader As Boolean) As Boolean
        Dim ret As Boolean = False
        Try
            ' False means an existing file with that name is overwritten rather than appended to.
            Using exportFile As New StreamWriter(CsvPathAndFileName, False, System.Text.Encoding.UTF8)
                Dim riga As String = ""
                Dim NumColonne As Integer = dt.Columns.Count
                exportFile.WriteLine("Analisi e trend vendite articoli")
                If ColumnsHeader = True Then
                    For I = 0 To NumColonne - 1
                        riga = riga & dt.Columns.Item(I).ColumnName & ";"
                    Next
                    ' TrimEnd drops every trailing separator, so columns A and B give "A;B", and a
                    ' data row x, empty, empty becomes just "x".
                    riga = riga.TrimEnd(";")
                    exportFile.WriteLine(riga)
                End If
                For Each row As DataRow In dt.Rows
                    riga = ""
                    For I As Integer = 0 To NumColonne - 1
                        riga = riga & row.Item(I).ToString() & ";"
                    Next
                    riga = riga.TrimEnd(";")
                    ' Removing CR and LF after joining keeps multiline values on a single CSV
                    ' line.
                    riga = riga.ToString.Replace(vbCr, "")
                    riga = riga.ToString.Replace(vbLf, "")
                    exportFile.WriteLine(riga)
                Next
                exportFile.WriteLine("")
                exportFile.WriteLine("")
                exportFile.WriteLine("Analisi ricavi sulle vendite")
                Dim rigaR As String = ""
                ' N counts every revenue grid column, so the header line includes the first column
                ' as well.
                Dim N As Integer = dgAndamentoRicavo.Columns.Count
                If ColumnsHeader = True Then
                    For I = 0 To N - 1
                        rigaR = rigaR & dgAndamentoRicavo.Columns.Item(I).HeaderText & ";"
                    Next
                    rigaR = rigaR.TrimEnd(";")
                    exportFile.WriteLine(rigaR)
                End If
                ' Only the rows selected in dgAndamentoRicavo are exported. Cells are read from
                ' index 1, and the ";" put back in front on output leaves the first column empty
                ' so values stay under their headers: with N = 4 a row becomes ";v1;v2;v3". A cell
                ' whose Value is Nothing throws on ToString and the catch returns False.
                For Each rw As DataGridViewRow In dgAndamentoRicavo.SelectedRows
                    rigaR = ""
                    For I As Integer = 1 To N - 1
                        rigaR = rigaR & rw.Cells.Item(I).Value.ToString() & ";"
                    Next
                    rigaR = rigaR.TrimEnd(";")
                    rigaR = rigaR.ToString.Replace(vbCr, "")
                    rigaR = rigaR.ToString.Replace(vbLf, "")
                    exportFile.WriteLine(";" & rigaR)
                Next
                exportFile.Close()
                ret = True
            End Using
        Catch ex As Exception
            ret = False
            MsgBox(ex.Message)
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' When called off the UI thread it re-invokes itself through the TrendVenditaArticoli
    ''' delegate, so the grid work always runs on the UI thread. It then sizes the progress range
    ''' and, like ConfrontaValoriRicavo, compares consecutive "col" year cells per row to set up,
    ''' down or equal icons.
    ''' </summary>
    Sub AvviaThread()
        Try
            If Me.InvokeRequired Then
                Dim d As New TrendVenditaArticoli(AddressOf AvviaThread)
                Me.Invoke(d)
            Else
                Dim NumCol As Integer = dgArticoliAndamentoVendita.ColumnCount
                ' Four non-year columns are subtracted per article and three per category;
                ' example: 7 columns per article gives 3 trend columns, and with 50 rows the
                ' progress maximum becomes 150.
                If opzRaggruppaPerArticolo.Checked = True Then
                    _NumColTrend = NumCol - 4
                ElseIf opzRaggruppaPerCategoria.Checked = True Then
                    _NumColTrend = NumCol - 3
                End If
                Dim NRighe As Integer = dgArticoliAndamentoVendita.RowCount
                _NumRowsTrend = NRighe

                ' This local shadows the field of the same name, so the value reaches the field
                ' only through the _SommaColXRighe property that UpdateValue reads.
                Dim SommaColXRighe As Integer = _NumColTrend * _NumRowsTrend
                _SommaColXRighe = SommaColXRighe

                Dim i As Integer = 0
                Dim lunghezzaArrayAnni As Integer = NewArrayAnnoTrend.Count
                Dim z As Integer = 0
                For Each valore In NewArrayAnnoTrend
                    Dim PrecedenteColValore As String = "col" & NewArrayAnnoTrend(z)
                    z = z + 1
                    ' With fewer than two years the method returns here before any progress is
                    ' reported.
                    If z = NewArrayAnnoTrend.Count Then Exit Sub
                    Dim ColValore As String = "col" & NewArrayAnnoTrend(z)
                    'confronta i valori delle celle precedente e successiva per ogni riga e setta la relativa icona
                    For Each Riga As DataGridViewRow In dgArticoliAndamentoVendita.Rows
                        If (Riga.Cells.Item(PrecedenteColValore).Value < Riga.Cells.Item(ColValore).Value) Then
                            CType(Riga.Cells.Item(ColValore), TextAndImageCell).Image = My.Resources.up_20px
                        ElseIf (Riga.Cells.Item(PrecedenteColValore).Value > Riga.Cells.Item(ColValore).Value) Then
                            CType(Riga.Cells.Item(ColValore), TextAndImageCell).Image = My.Resources.down_20px
                        ElseIf (Riga.Cells.Item(PrecedenteColValore).Value = Riga.Cells.Item(ColValore).Value) Then
                            CType(Riga.Cells.Item(ColValore), TextAndImageCell).Image = My.Resources.equal_sign_20px
                        End If
                        ' i counts row comparisons over all pairs, so with 50 rows the value
                        ' passed after the first pair is 50 and after the second 100.
                        i = i + 1
                    Next

                    Me.Invoke(up, New Object() {i})
                    Me.Invoke(closeThread)
                Next
            End If

        Catch ex As Exception
            ' Any failure is dropped and closeThread is still invoked.
            Err.Clear()
            Me.Invoke(closeThread)
        End Try
    End Sub
    ''' <summary>
    ''' Maximum is assigned before Value because ProgressBar rejects a Value above the current
    ''' Maximum with an ArgumentOutOfRangeException.
    ''' </summary>
    Private Sub UpdateValue(ByVal val As Integer)
        ProgressBarTrend.Visible = True
        ProgressBarTrend.Maximum = _SommaColXRighe
        ProgressBarTrend.Value = val
    End Sub

    ''' <summary>
    ''' These four properties only wrap the fields above; AvviaThread writes the sizes through them.
    ''' </summary>
    Public Property _NewArrayTrend As ArrayList
        Get
            Return NewArrayAnnoTrend
        End Get
        Set(ByVal value As ArrayList)
            NewArrayAnnoTrend = value
        End Set
    End Property
    Public Property _NumColTrend() As Integer
        Get
            Return NumColTrend
        End Get
        Set(ByVal value As Integer)
            NumColTrend = value
        End Set
    End Property
    Public Property _NumRowsTrend() As Integer
        Get
            Return NumRowsTrend
        End Get
        Set(ByVal value As Integer)
            NumRowsTrend = value
        End Set
    End Property
    Public Property _SommaColXRighe() As Integer
        Get
            Return SommaColXRighe
        End Get
        Set(ByVal value As Integer)
            SommaColXRighe = value
        End Set
    End Property

    ''' <summary>
    ''' Forces two collections around a wait for pending finalizers, and SuppressFinalize(Me) asks
    ''' the runtime not to run this form's finalizer.
    ''' </summary>
    Private Sub EndThread()
        System.GC.Collect()
        System.GC.WaitForPendingFinalizers()
        System.GC.SuppressFinalize(Me)
        System.GC.Collect()
    End Sub

    ''' <summary>
    ''' Runs three COUNT queries on TabDocumenti: not evaded documents of type 5 for customer
    ''' orders, of type 4 for supplier orders, and records whose StatoSchedaIntervento is 'Aperta'
    ''' for job cards. It writes labels, so it must run on the UI thread, which
    ''' WorkRiepilogoDocAperti ensures through Invoke.
    ''' </summary>
    Public Sub _RiepilogoDocAperti()
        Dim nDocClienteAperti As String = VariabiliGlobali.cl._sqlScalar_int("SELECT COUNT(*) AS Num FROM TabDocumenti WHERE (Evaso IS NULL) AND (TipoDocumento = 5)", Nothing)
        Dim nDocFornitoreAperti As String = VariabiliGlobali.cl._sqlScalar_int("SELECT COUNT(*) AS Num FROM TabDocumenti WHERE (Evaso IS NULL) AND (TipoDocumento = 4)", Nothing)
        Dim nSchedeLavoroAperti As String = VariabiliGlobali.cl._sqlScalar_int("SELECT COUNT(*) AS Num FROM TabDocumenti WHERE (StatoSchedaIntervento = N'Aperta')", Nothing)
        Me.lblOrdiniClienti.Text = "Ordini clienti da evadere: " & nDocClienteAperti
        Me.lblOrdiniFornitori.Text = "Ordini fornitori da evadere: " & nDocFornitoreAperti
        Me.lblSchedeLavoro.Text = "Schede lavoro aperte: " & nSchedeLavoroAperti
    End Sub

    ''' <summary>
    ''' Returns at once; the counts appear after the worker thread's delay.
    ''' </summary>
    Public Sub RiepilogoDocAperti()
        thRiepilogo = New Thread(AddressOf WorkRiepilogoDocAperti)
        thRiepilogo.Start()
    End Sub

    ''' <summary>
    ''' Waits 500 ms and then marshals _RiepilogoDocAperti to the UI thread. If the form has no
    ''' handle yet InvokeRequired is False and the summary is skipped; any exception from Invoke is
    ''' swallowed.
    ''' </summary>
    Public Sub WorkRiepilogoDocAperti()
        Dim del As New _DelRiepilogo(AddressOf _RiepilogoDocAperti)
        Thread.Sleep(500)
        If Me.InvokeRequired Then
            Try
                Me.Invoke(del)
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Opens the due-payments list, owned by this form and non-modal, only when its button is
    ''' enabled and _AvvisaScadenze converts to True; FiltraScadenze is called after Show.
    ''' </summary>
    Public Sub _VisualizzaScadenze()
        If Me.btnElencoScadenze.Enabled = True Then
            If Convert.ToBoolean(_AvvisaScadenze()) Then
                Dim fm As New Form_Scadenzario
                fm.Owner = Me
                fm.Show()
                fm.BringToFront()
                fm.FiltraScadenze()
            End If
        End If
    End Sub

    Public Sub VisualizzaScadenze()
        thScadenze = New Thread(AddressOf WorkScadenze)
        thScadenze.Start()
    End Sub

    ''' <summary>
    ''' Same delayed pattern as WorkRiepilogoDocAperti: 500 ms pause, then Invoke only when called
    ''' off the UI thread, with errors ignored.
    ''' </summary>
    Public Sub WorkScadenze()
        Dim del As New _DelScadenze(AddressOf _VisualizzaScadenze)
        Thread.Sleep(500)
        If Me.InvokeRequired Then
            Try
                Me.Invoke(del)
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The checkbox holds the locked state and the button only mirrors it: unchecked means this
    ''' click locks, checked means it unlocks.
    ''' </summary>
    Private Sub BtnBloccaPulsanti_Click(sender As Object, e As EventArgs) Handles BtnBloccaPulsanti.Click
        If CheckBoxBloccaPulsanti.Checked = False Then
            BtnBloccaPulsanti.Image = My.Resources.lock_24px
            BtnBloccaPulsanti.Text = "Pulsanti bloccati"
            CheckBoxBloccaPulsanti.Checked = True
        Else
            BtnBloccaPulsanti.Image = My.Resources.padlock_24px
            BtnBloccaPulsanti.Text = "Pulsanti sbloccati"
            CheckBoxBloccaPulsanti.Checked = False
        End If
    End Sub

    Public Sub _Navigate()
        Dim urlackages() As String
        Dim url As String
        Dim POSITION As Integer = 100
        urlackages = {"www.portale-officina.example"}
        For j = 0 To UBound(urlackages)
            If Len(urlackages(j)) <> 0 Then
                url = urlackages(j)
                'parte qui
                Dim web As New WebBrowser
                web.Location = New System.Drawing.Point(POSITION, 3)
                web.MinimumSize = New System.Drawing.Size(20, 20)
                web.Name = "WebBrowser1"
                web.Size = New System.Drawing.Size(100, 62)
                web.Visible = False
                PanelTestata.Controls.Add(web)
                'arriva qui

                If String.IsNullOrEmpty(url) OrElse url.Equals("about:blank") Then
                    Exit For
                End If
                If Not url.StartsWith("http://") AndAlso Not url.StartsWith("https://") Then
                    url = "http://" & url
                End If
                Try
                    ' Suppressing script errors keeps the hidden browser from raising script error
                    ' dialogs.
                    web.ScriptErrorsSuppressed = True
                    web.Navigate(New Uri(url))
                Catch ex As System.UriFormatException
                    Exit For
                End Try
            End If
            POSITION = POSITION + 100
        Next
    End Sub
    Public Sub Navigate()
        thNavigate = New Thread(AddressOf Work)
        thNavigate.Start()
    End Sub

    ''' <summary>
    ''' Waits 3500 ms before creating the browsers on the UI thread; nothing happens when called
    ''' from the UI thread itself, and Invoke errors are swallowed.
    ''' </summary>
    Public Sub Work()
        Dim del As New _DelNavigate(AddressOf _Navigate)
        Thread.Sleep(3500)
        If Me.InvokeRequired Then
            Try
                Me.Invoke(del)
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Handles clicks on both the backup panel and its label. Every AZIENDA row becomes a
    ''' pre-checked grid row with archive name, path and company name, and the archive name is also
    ''' added to the database combo before the backup form opens modally.
    ''' </summary>
    Private Sub PanBackupDb_Click(sender As Object, e As EventArgs) Handles PanBackupDb.Click, LBL_BackupDB.Click
        Dim form_Backup As New frmBackupERipristino
        form_Backup.Owner = Me
        Dim nome As String
        Dim path As String
        Dim ragionesociale As String
        Dim i As Integer
        Dim sqlstring As String = "SELECT * FROM  AZIENDA "
        Dim ds As New DataSet
        Dim tb As DataTable
        ds = VariabiliGlobali.cl._DataSetAMDatabase(sqlstring, "AZIENDA")
        tb = ds.Tables(0)
        If tb.Rows.Count > 0 Then
            ' DefaultView.ToTable copies the rows in the view's order; no sort or filter is set on
            ' the view here.
            tb = tb.DefaultView.ToTable()
            For Each rw As DataRow In tb.Rows
                nome = rw("NomeArchivio").ToString()
                path = rw("PathDB").ToString()
                ragionesociale = rw("Denominazione").ToString()
                ' Rows.Add appends at index i, which starts at 0, so the following Item calls fill
                ' the row just added as long as the grid starts empty.
                form_Backup.dgAziende.Rows.Add()
                form_Backup.dgAziende.Item("seleziona", i).Value = True
                form_Backup.dgAziende.Item("NomeArchivio", i).Value = nome
                form_Backup.dgAziende.Item("PathDB", i).Value = path
                form_Backup.dgAziende.Item("Denominazione", i).Value = ragionesociale
                form_Backup.cmbdatabase.Items.Add(nome)
                i = i + 1
            Next
        End If
        form_Backup.ShowDialog()
        form_Backup.Dispose()
    End Sub

    Private Sub PanBackupDb_Paint(sender As Object, e As PaintEventArgs) Handles PanBackupDb.Paint

    End Sub

    ''' <summary>
    ''' Opens the purchase request form modally.
    ''' </summary>
    Private Sub MnuAcquistaSoftware_Click(sender As Object, e As EventArgs) Handles MnuAcquistaSoftware.Click
        Dim f As New FormInviaEmailPerAcquisto
        f.ShowDialog()

    End Sub

    ''' <summary>
    ''' Builds a report body from the assembly name and the trimmed demo activation and licence
    ''' codes between separator lines, then hands it to _InviaEmailAsync with the literal arguments
    ''' shown.
    ''' </summary>
    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        Dim percorsoImmagineErrore As String = "________ email: "
        Dim testoEmail As String = "Segnalazione errore da: " & "________ email: "
        Dim descrizione_errore As String = "Inizio segnalazione errore ================== " & vbCrLf & vbCrLf & "Software: " & Trim(My.Application.Info.AssemblyName) & vbCrLf & "Cod. Attivazione: " & Trim(_LeggiCodAttivazioneDemo()) & vbCrLf & "Cod. Licenza: " & Trim(_LeggiCodAttivazLicenza()) & vbCrLf & "======================================================" & vbCrLf & "Descrizione errore: " & """ & vbCrLf & e.Exception.ToString"
        _InviaEmailAsync(testoEmail, descrizione_errore, "percorsoImmagineErrore", "Email_Segnalazioni")
    End Sub

    ''' <summary>
    ''' Reading index 10 of a three-element array always throws IndexOutOfRangeException, so every
    ''' click runs the logging through ModuloLog.LogErrore and the error dialog.
    ''' </summary>
    Private Sub Button3_Click_1(sender As Object, e As EventArgs) Handles Button3.Click
        Try
            Dim a() As Integer = {1, 2, 3}
            Dim indice = 10
            Dim c As Integer = a(indice)
        Catch ex As Exception
            ModuloLog.LogErrore(ex)
            MessageBox.Show("Si è verificato un errore." & vbCrLf & ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' With internet, it asks the web service for the licence's ServizioSincrTraSedi flag and
    ''' passes the result to _AggAbilitaDbSuServizioWeb_. Without internet abilitaDb keeps its
    ''' default False. When enabled, it checks the connection again, verifies the stored
    ''' credentials, logs into myServiceEvraLix and switches the panel to sync mode: multi-company
    ''' off, SQL credentials on, sync panel and cash-register label shown.
    ''' </summary>
    Public Sub ServizioSincronizzazione()
        Dim abilitaDb As Boolean
        If StatoConnessione.ConnessioneInternet() = True Then
            Dim CodAttivazioneLicenza As String = _LeggiCodAttivazLicenza()
            ' Single quotes in the licence code are doubled so the code stays inside the SQL
            ' string literal.
            Dim sql As String = "SELECT ServizioSincrTraSedi FROM TabLicenzeAttivate WHERE CodAttivazLicenza = '" & Replace(CodAttivazioneLicenza, "'", "''") & "'"
            Dim ServizioAbilitato As String = myServiceWeb.SqlScalar_int(sql)
            ' ServizioAbilitato is a String compared with 1 through late-bound conversion: "1"
            ' enables sync, any other number disables it, and non-numeric text throws
            ' InvalidCastException.
            If ServizioAbilitato = 1 Then
                abilitaDb = True
            Else
                abilitaDb = False
            End If
            _AggAbilitaDbSuServizioWeb_(abilitaDb)
        Else
            bitModalitàWeb = False
        End If

        If abilitaDb = True Then
            If Not StatoConnessione.ConnessioneInternet() Then
                MessageBox.Show("Connessione Internet assente!", "Errore connessione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' Application.Exit does not end the current method, hence the explicit Exit Sub.
                Application.Exit()
                Exit Sub
            End If

            If VerificaCredenzialiServizioSql() = False Then
                MessageBox.Show("Credenziali non corrette", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' After the credentials form the application is closed and the method ends, so
                ' the sync-mode controls below are not set.
                ApriFormCredenziali(Me, False)
                GC.Collect()
                GC.WaitForPendingFinalizers()
                Application.Exit()
                Exit Sub
            Else
                'Parametri passati come stringhe separate
                Dim pDbWeb As String = _LoginSQL("dbname")
                Dim pHostWeb As String = _LoginSQL("dbhost")
                Dim pUserWeb As String = _LoginSQL("user")
                Dim pPswWeb As String = _LoginSQL("pass")
                myServiceEvraLix._LoginSQL(pDbWeb, pHostWeb, pUserWeb, pPswWeb)
                bitModalitàWeb = True
            End If
            AttivaMultiAzienda = 0
            MnuGestioneMultiazienda.Enabled = False
            MnuCredenzialiSQL.Enabled = True
            PanVersioneSincr.Visible = True
            lblWebDatabase.Visible = True
            lblWebDatabase.Text = "Sincronizzazione tra sedi attiva - Cassa: " & Trim(_IdentificativoCASSA())
        Else
            bitModalitàWeb = False
            PanVersioneSincr.Visible = False
            lblWebDatabase.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when all five stored values (dbname, dbhost, user, pass, URLServiceWeb)
    ''' have non-zero length from Len2; it checks presence only, not a connection, and any exception
    ''' gives False.
    ''' </summary>
    Public Function VerificaCredenzialiServizioSql() As Boolean
        Try
            Dim pDbWeb As String = _LoginSQL("dbname")
            Dim pHostWeb As String = _LoginSQL("dbhost")
            Dim pUserWeb As String = _LoginSQL("user")
            Dim pPswWeb As String = _LoginSQL("pass")
            Dim URLService As String = _LoginSQL("URLServiceWeb")
            If VerificaLunghezzaNulla.Len2(pDbWeb) = 0 Then
                Return False
            End If
            If VerificaLunghezzaNulla.Len2(pHostWeb) = 0 Then
                Return False
            End If
            If VerificaLunghezzaNulla.Len2(pUserWeb) = 0 Then
                Return False
            End If
            If VerificaLunghezzaNulla.Len2(pPswWeb) = 0 Then
                Return False
            End If
            If VerificaLunghezzaNulla.Len2(URLService) = 0 Then
                Return False
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
