Imports System.Management
Imports System.Text.RegularExpressions

''' <summary>
''' Module members are shared and callable without qualification across the project; the module
''' keeps no state of its own, but many members read the global intIDAziendaCorrente and the
''' connection string from DB_connessione.strConnServer, so the current company must be set before
''' the company-filtered queries are called.
''' </summary>
Module ModuloFunzioniVarie2

    ''' <summary>
    ''' "\s+" matches any run of whitespace, tabs and line breaks included, so "  Vite \t\n M6 "
    ''' becomes " Vite M6 " and then "Vite M6" after Trim. Null or empty input returns String.Empty,
    ''' never Nothing.
    ''' </summary>
    Public Function NormalizeString(input As String) As String
        ' Normalizza gli spazi sostituendo più spazi con uno solo
        If String.IsNullOrEmpty(input) Then
            Return String.Empty
        Else
            Return Regex.Replace(input, "\s+", " ").Trim()
        End If
    End Function


    ''' <summary>
    ''' Returns one row per grid line whose IDArticolo is nonzero and appears in dtUbicazioni.
    ''' Description and quantity come from the grid; the location text and article code are read
    ''' from the database. dtUbicazioni needs an IDArticolo column with no nulls, as
    ''' CaricaTabUbicazioneArticolo produces, because CInt on a DBNull throws before the grid is
    ''' scanned. Two queries run for each qualifying line, and an article repeated in the grid
    ''' yields repeated rows.
    ''' </summary>
    Public Function EstraiProdottiConUbicazione(dgvDettagli As DataGridView, dtUbicazioni As DataTable) As DataTable
        Dim dtProdotti As New DataTable()
        ' Definizione delle colonne per la tabella dei prodotti
        dtProdotti.Columns.Add("IDArticolo", GetType(Integer))
        dtProdotti.Columns.Add("Descrizione", GetType(String))
        dtProdotti.Columns.Add("Quantità", GetType(Decimal))
        dtProdotti.Columns.Add("Ubicazione", GetType(String))
        ' Aggiunta della colonna CodiceArticolo
        dtProdotti.Columns.Add("CodiceArticolo", GetType(String))

        ' Usa un HashSet per scorrere in modo efficiente gli IDArticolo presenti in dtUbicazioni
        Dim setUbic As HashSet(Of Integer) = New HashSet(Of Integer)(
            dtUbicazioni.AsEnumerable().Select(Function(r) CInt(r("IDArticolo")))
        )

        ' Scorri le righe di dgvDettagli
        For Each row As DataGridViewRow In dgvDettagli.Rows
            ' The placeholder row at the bottom of an editable grid holds no data and is skipped.
            If row.IsNewRow Then Continue For

            ' A missing cell value becomes Nothing through ?.ToString, so TryParse fails and the
            ' line is skipped; text such as "12.0" also fails, while "12" gives 12.
            Dim idArt As Integer = 0
            ' Converte IDArticolo in intero con TryParse
            If Integer.TryParse(row.Cells("IDArticolo").Value?.ToString(), idArt) Then
                ' Verifica che l'ID sia valido (non 0) e sia presente nella query di ubicazioni
                If idArt <> 0 AndAlso setUbic.Contains(idArt) Then
                    Dim drP As DataRow = dtProdotti.NewRow()
                    drP("IDArticolo") = idArt
                    drP("Descrizione") = row.Cells("Descrizione").Value?.ToString()
                    ' Convert.ToDecimal turns a Nothing cell into 0 but throws on DBNull or
                    ' non-numeric text, and nothing in this method catches the exception.
                    drP("Quantità") = Convert.ToDecimal(row.Cells("Quantità").Value)

                    ' Recupera l'ubicazione corrispondente all'IDArticolo con SqlDataReader
                    Dim SERV_sql_Posizione As String = "SELECT TabUbicazioneArticolo.IDArticolo, TabUbicazioneVoci.Descrizione + N' ' + TabPosizioneArticolo.DescrizionePosizione AS Posizione " &
                                                     " FROM TabUbicazioneArticolo INNER JOIN TabUbicazioneVoci ON TabUbicazioneArticolo.IDUbicazione = TabUbicazioneVoci.IDUbicazione INNER JOIN TabPosizioneArticolo ON TabUbicazioneArticolo.IDPosizione = TabPosizioneArticolo.IDPosizione" &
                                                     " WHERE (TabUbicazioneArticolo.IDArticolo = " & idArt & ")"

                    ' The location text is the location description and the position description
                    ' joined by one space; SQL Server's + gives NULL when either part is NULL, and
                    ' that case lands in the DBNull branch below.
                    Dim STR_Posizione As String = String.Empty

                    ' CloseConnection ties the connection's life to the reader. Each Read
                    ' overwrites STR_Posizione, so when an article has several location rows the
                    ' last one returned wins, and with no rows the empty string remains.
                    Dim serv_rs As SqlClient.SqlDataReader = cl._command_for_SqlDataReader(SERV_sql_Posizione).ExecuteReader(CommandBehavior.CloseConnection)
                    While serv_rs.Read()
                        If serv_rs("Posizione") Is DBNull.Value Then
                            STR_Posizione = ""
                        Else
                            ' Ottiene la posizione per la riga corrente
                            STR_Posizione = Trim(CType(serv_rs("Posizione"), String))
                        End If
                    End While
                    drP("Ubicazione") = STR_Posizione

                    ' Recupera il CodiceArticolo usando IDArticolo
                    Dim strArt As String = String.Empty
                    ' The article code is looked up with the same id, written into the SQL text
                    ' inside quotes.
                    strArt = cl.sqlScalar_str("SELECT CodiceArticolo FROM ARTICOLI WHERE IDArticolo = '" & idArt & "'")
                    drP("CodiceArticolo") = strArt


                    ' Aggiunge la riga popolata alla tabella dei prodotti
                    dtProdotti.Rows.Add(drP)
                End If
            End If
        Next

        ' With no matching lines the table comes back empty, but its five columns are still
        ' defined.
        Return dtProdotti
    End Function


    ''' <summary>
    ''' True returns the ids from the location table, where one article can appear once per location
    ''' row; the HashSet in EstraiProdottiConUbicazione collapses those repeats. False returns every
    ''' article id. The result is a one-column table meant to be passed as dtUbicazioni to that
    ''' method.
    ''' </summary>
    Public Function CaricaTabUbicazioneArticolo(ByVal soloConUbicazione As Boolean) As DataTable
        Dim dt As New DataTable()
        Dim connString As String = DB_connessione.strConnServer()
        Dim query As String = String.Empty

        If soloConUbicazione Then
            query = "SELECT IDArticolo FROM TabUbicazioneArticolo WHERE IDArticolo IS NOT NULL"
        Else
            query = "SELECT IDArticolo FROM ARTICOLI WHERE IDArticolo IS NOT NULL"
        End If


        ' Any failure shows a message box, and the method still returns dt holding whatever had
        ' been loaded, so callers get a table, never Nothing.
        Try
            Using conn As New SqlClient.SqlConnection(connString)
                Using cmd As New SqlClient.SqlCommand(query, conn)
                    ' The connection is opened inside the Using blocks, so it is disposed even
                    ' when the query throws.
                    conn.Open()
                    Using reader = cmd.ExecuteReader()
                        dt.Load(reader)
                    End Using
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show("Errore nel caricamento delle ubicazioni: " & ex.Message, "Errore DB", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return dt
    End Function

    ''' <summary>
    ''' The page address is a fixed base followed by "/" and path, so path is the relative topic
    ''' address without a leading slash; for example, "articoli/nuovo" is appended after the base
    ''' with one slash. When the connection flag is False nothing is opened, and a message asks the
    ''' user to check the connection.
    ''' </summary>
    Public Sub ManualeWeb(frm As Form, path As String)

        Dim url As String = "https://docs.example/knowledge-base"
        url = url & "/" & path

        If StatoConnessione.ConnessioneInternet = True Then

            ' The help window is parented to the owner of frm, not to frm itself.
            System.Windows.Forms.Help.ShowHelp(frm.Owner, url, HelpNavigator.Topic)

        Else
            MessageBox.Show("Verificare la connessione e Internet", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Takes the lowest IDAzienda in AZIENDA (3 when the ids are 3, 5 and 8) and returns that
    ''' company's NomeArchivio. intIDAziendaCorrente plays no part, so the answer is the same
    ''' whichever company is current.
    ''' </summary>
    Public Function _NomeArchivioCorrente() As String
        Dim idAziendaMinore As Integer = cl._sqlScalar_int_ConnCorrente("SELECT MIN(IDAzienda) AS PrimoID FROM AZIENDA")
        Return cl.sqlScalar_str_stringaConnCorrente("SELECT NomeArchivio FROM AZIENDA WHERE IDAzienda ='" & idAziendaMinore & "'", DB_connessione.strConnServer())
    End Function

    ''' <summary>
    ''' Oggetto is late-bound: it needs Parent and Location members, and its parent needs
    ''' PointToScreen, as a Windows Forms control on a container has. Point.ToString gives text like
    ''' "{X=110,Y=170}", which is stripped to "110,170" and split at the comma. Example: a button at
    ''' (10,20) in a form whose client area starts at screen point (100,150) yields "110" for "X".
    ''' Any other value of coordinata, lowercase "x" included, returns the Y part.
    ''' </summary>
    Public Function Recuperacoordinate_Oggetto(ByVal Oggetto As Object, ByVal coordinata As String) As String
        'Recupera le coordinate a schermo dell'Oggetto passato alla funzione
        'Restituisce la coordinata cercata in Stringa
        Dim ParentLocat As Object = Oggetto.Parent
        Dim coordinata_X As String
        Dim coordinata_Y As String

        Dim Stringa_Coordinate() As String = ParentLocat.PointToScreen(Oggetto.Location).ToString().Replace("{X=", "").Replace("Y=", "").Replace("}", "").Split(","c)
        coordinata_X = Stringa_Coordinate(0)
        coordinata_Y = Stringa_Coordinate(1)

        If coordinata = "X" Then
            Return coordinata_X
        Else
            Return coordinata_Y
        End If

    End Function

    ''' <summary>
    ''' Follows the WMI associations from each logical disk to its partitions, drives and physical
    ''' media. It returns the first combination whose text contains "C:", so only the disk holding
    ''' drive C is reported.
    ''' </summary>
    Public Function GetHddID() As String

        Dim DeviceID As String = String.Empty
        Dim HDDRetrieve As String

        If WmiAssente() Then Return IdMacchina()
        Dim moSearcher As ManagementObjectSearcher = New ManagementObjectSearcher("SELECT * FROM Win32_LogicalDisk")
        Dim moCollection As ManagementObjectCollection = moSearcher.Get

        For Each mo As System.Management.ManagementObject In moCollection

            For Each RelatedPartion As System.Management.ManagementObject In mo.GetRelated("Win32_DiskPartition")

                For Each RelatedDiskDrive As System.Management.ManagementObject In RelatedPartion.GetRelated("Win32_DiskDrive")

                    For Each RelatedPhysicalMedia As System.Management.ManagementObject In RelatedDiskDrive.GetRelated("Win32_PhysicalMedia")

                        ' The text is the drive letter, a space and the media serial, for example
                        ' "C: WD-WX12_34.5".
                        DeviceID = (mo.Properties("DeviceID").Value + " " + RelatedPhysicalMedia.Properties("SerialNumber").Value)

                        If DeviceID.Contains("C:") Then

                            ' Removing the drive letter, the listed punctuation and all spaces
                            ' turns "C: WD-WX12_34.5" into "WDWX12345".
                            HDDRetrieve = DeviceID.Replace("C:", "").Replace(".", "").Replace("_", "").Replace("-", "").Replace("#", "").Replace("!", "").Replace("*", "").Replace(" ", "")
                            HDDRetrieve = Trim(HDDRetrieve)

                            Return HDDRetrieve
                        End If

                    Next

                Next

            Next

        Next

        ' This line is reached only when no combination contained "C:". HDDRetrieve was then never
        ' assigned, so Nothing is returned.
        Return HDDRetrieve
    End Function

    ''' <summary>
    ''' With several base boards the loop keeps the serial of the last one. A blank or whitespace
    ''' serial is replaced by a fixed English message, so whenever the function returns, the text is
    ''' non-empty.
    ''' </summary>
    Public Function GetMotherBoardID() As String

        Dim MotherBoardRetrieve As String = String.Empty
        Dim moQuery As SelectQuery = New SelectQuery("Win32_BaseBoard")
        Dim moSearch As ManagementObjectSearcher = New ManagementObjectSearcher(moQuery)
        Dim moCollection As ManagementObjectCollection = moSearch.Get
        For Each mo As ManagementObject In moCollection
            MotherBoardRetrieve = mo("SerialNumber").ToString()
        Next

        If Trim(MotherBoardRetrieve) = "" Then
            MotherBoardRetrieve = "Cannot retrieve the serial number"
        End If

        Return MotherBoardRetrieve

    End Function
    ''' <summary>
    ''' The thresholds are powers of 1024: 1048576 is 1024² and 1073741824 is 1024³. 500 gives "500
    ''' B"; 1536 gives 1536/1024 = 1.5, shown as "1.50 KB"; 3221225472 gives "3.00 GB". Larger sizes
    ''' stay in GB, so 2 TB shows as "2,048.00 GB". N uses the current culture's separators, so an
    ''' Italian system prints "1,50 KB". Negative values are returned unformatted.
    ''' </summary>
    Public Function FormattaDimensione(ByVal DimensioneInBytes As Double) As String
        If DimensioneInBytes < 0 Then Return DimensioneInBytes.ToString()
        If DimensioneInBytes < 1024 Then
            Return String.Format("{0:N0} B", DimensioneInBytes)
        ElseIf DimensioneInBytes < 1048576 Then
            Return String.Format("{0:N2} KB", DimensioneInBytes / 1024)
        ElseIf DimensioneInBytes < 1073741824 Then
            Return String.Format("{0:N2} MB", DimensioneInBytes / 1048576)
        Else
            Return String.Format("{0:N2} GB", DimensioneInBytes / 1073741824)
        End If
    End Function

    ''' <summary>
    ''' Valore has no declared type, so the comparison is late-bound. Int rounds toward negative
    ''' infinity: 3.0 gives True, 3.5 gives False (3 ≠ 3.5), and -2.5 gives False (-3 ≠ -2.5).
    ''' </summary>
    Public Function Intero(ByVal Valore) As Boolean

        '   Routine per identificare un valore numerico intero

        Intero = IIf(Valore = Int(Valore), True, False)
    End Function

    ''' <summary>
    ''' Builds a two-section pattern for VB's Format, positive then negative, with the currency text
    ''' in single quotes so it prints literally. For example, 2 and "€" give "'€' #,0.00;'€'
    ''' -#,0.00". With 0 or fewer decimals the loop does not run, and each section keeps the bare
    ''' "0.".
    ''' </summary>
    Public Function RicavaFormattazioneNumeri(IntNumDecimali As Integer, Optional strTipoValuta As String = "") As String

        Dim StrStringaDecimali As String
        Dim contatorezeriDecimali As Integer
        Dim SpazioBianco As String

        '   Compone stringa n. di decimali
        StrStringaDecimali = "0."
        For contatorezeriDecimali = 1 To IntNumDecimali
            StrStringaDecimali = StrStringaDecimali & "0"
        Next contatorezeriDecimali

        SpazioBianco = " "

        '   Compone stringa finale con formato decimali e valuta per le funzioni FORMAT
        Return "'" + strTipoValuta + "'" + SpazioBianco + "#," + StrStringaDecimali + ";'" + strTipoValuta + "'" + SpazioBianco + "-#," + StrStringaDecimali + ""
    End Function

    ''' <summary>
    ''' The file is read whole into memory, and a missing file or folder throws to the caller. Path
    ''' and name are joined with one backslash added here.
    ''' </summary>
    Public Function CodificaInBase64(strPath As String, strNomeFIle As String) As String
        Return Convert.ToBase64String(System.IO.File.ReadAllBytes(strPath & "\" & strNomeFIle))
    End Function

    ''' <summary>
    ''' GetExtension keeps the leading dot: "C:\doc\fattura.pdf" gives ".pdf", and a name without an
    ''' extension gives "".
    ''' </summary>
    Public Function RicavaEstensioneFileDaPATH_NomeFile(strPath As String) As String
        Return System.IO.Path.GetExtension(strPath)
    End Function


    ''' <summary>
    ''' Returns the text that starts at index 22 of the barcode and runs up to, but not including,
    ''' the first "(" after that point. The length works out to offset, because the two 22s cancel.
    ''' Example: with "(" at index 30, the serial is the 8 characters at indexes 22 to 29. A barcode
    ''' shorter than 22 characters, or one with no "(" after index 22 (offset -1), makes Substring
    ''' throw; the handler shows the message and returns Nothing.
    ''' </summary>
    Public Function RIcavaSerialeDaBarcode(strBarcode As String) As String
        Try
            Dim primoMenodi As Integer = 22
            Dim startPos As String = 0
            Dim subStr As String = strBarcode.Substring(primoMenodi, strBarcode.Length - primoMenodi)
            Dim offset As Integer = subStr.IndexOf("(")
            Dim intLenToExtract As Integer = primoMenodi + offset - primoMenodi
            Return strBarcode.Substring(primoMenodi, intLenToExtract)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Maps the six type labels to 0 through 5, the inverse of RIcavaNomeTipologiaArt, so the two
    ''' lists must change together. Matching is on the trimmed text under the project's Option
    ''' Compare setting. Unmatched text falls out of the Select, and the function returns Integer's
    ''' default 0, the same value as "Articolo con Magazzino".
    ''' </summary>
    Public Function RIcavaIDTipologiaArt(strValore As String) As Integer
        Select Case Trim(strValore)
            Case "Articolo con Magazzino"
                Return 0
            Case "Articolo Assemblato"
                Return 1
            Case "Articolo Con Lotti/Scadenze"
                Return 2
            Case "Articolo con Numero Seriale"
                Return 3
            Case "Articolo Taglie e Colori"
                Return 4
            Case "Articolo/Servizio Senza Magazzino"
                Return 5
        End Select

    End Function


    ''' <summary>
    ''' An id outside 0 to 5 falls out of the Select and returns Nothing.
    ''' </summary>
    Public Function RIcavaNomeTipologiaArt(intIDTipologia As Integer) As String
        Select Case intIDTipologia
            Case 0
                Return "Articolo con Magazzino"

            Case 1
                Return "Articolo Assemblato"

            Case 2
                Return "Articolo Con Lotti/Scadenze"

            Case 3
                Return "Articolo con Numero Seriale"

            Case 4
                Return "Articolo Taglie e Colori"

            Case 5
                Return "Articolo/Servizio Senza Magazzino"

        End Select


    End Function

    ''' <summary>
    ''' Walks OpenForms from the end, because Dispose removes a form from the collection and shifts
    ''' the items after it; going downward keeps the unvisited lower indexes valid. Every open form
    ''' whose Name matches is disposed, not just the first. The loop stops at index 1, so the form
    ''' at index 0 is never checked or closed.
    ''' </summary>
    Public Sub ChiusuraForm_PerNome(strNomeFormDaChiudere As String)
        Dim i As Integer

        For i = Application.OpenForms.Count - 1 To 1 Step -1
            If Application.OpenForms.Item(i).Name = strNomeFormDaChiudere Then
                Application.OpenForms.Item(i).Dispose()
            End If
        Next
    End Sub


    ''' <summary>
    ''' The title falls back to the assembly name when the assembly has no title. For str
    ''' "Articoli", the result reads "TITLE - Azienda Corrente: NAME Articoli", where NAME is the
    ''' company name read for intIDAziendaCorrente.
    ''' </summary>
    Public Function TitoloFormPannello(ByVal str As String) As String
        Return String.Format(If(My.Application.Info.Title <> "", My.Application.Info.Title, System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)) & " - Azienda Corrente: " & ModSQL_TabAZIENDA.SQL_NOmeAziendaCorrente(intIDAziendaCorrente) & " " & str)
    End Function

    ''' <summary>
    ''' Sorts the Collection in place in ascending order. Collection indexes start at 1, so the
    ''' array has upper bound Count and slot 0 stays unused; for an empty collection UBound is 0 and
    ''' no loop runs. Keys the items had are not kept, since the items are re-added without keys.
    ''' </summary>
    Public Sub OrdinaCollection(ByRef COLLDAORDINARE As Collection)
        'DICHIARO UN ARRAY DI STRUTTURA UGUALE ALLA COLLECTION CHE DEVO ORDINARE
        Dim ARetvr(COLLDAORDINARE.Count) As Object
        Dim I As Integer
        Dim J As Integer
        Dim Ktemp As Object
        'TRASFERISCO I DATI DALLA COLLECTION ALL'ARRAY
        For I = 1 To COLLDAORDINARE.Count
            ARetvr(I) = COLLDAORDINARE(I)
        Next
        'ESEGUO L'ORDINAMENTO
        For I = 1 To UBound(ARetvr) - 1
            ' This is an exchange sort: each pass leaves the smallest remaining item at slot I.
            ' For {3,1,2}, I=1 swaps 3 and 1, giving 1,3,2, and I=2 swaps 3 and 2, giving 1,2,3.
            For J = I + 1 To UBound(ARetvr)
                ' The < comparison is late-bound, so numbers compare numerically and strings
                ' follow the Option Compare setting; items that cannot be compared with each other
                ' throw.
                If ARetvr(J) < ARetvr(I) Then
                    Ktemp = ARetvr(I)
                    ARetvr(I) = ARetvr(J)
                    ARetvr(J) = Ktemp
                End If
            Next
        Next
        'ELIMINO I DATI DELLA COLLECTION E RISCRIVO I DATI ORDINATI
        For I = 1 To UBound(ARetvr)
            ' Each round removes the current first item, which is always an unsorted original, and
            ' appends the next sorted one; after Count rounds only sorted items remain. {3,1,2}
            ' becomes {1,2,1}, then {2,1,2}, then {1,2,3}.
            COLLDAORDINARE.Remove(1)
            COLLDAORDINARE.Add(ARetvr(I))
        Next
    End Sub

    ''' <summary>
    ''' Returns True when at least one process on the local machine has this name, given without the
    ''' .exe extension as GetProcessesByName expects.
    ''' </summary>
    Public Function VerificaEsecuzioneRTWPOS() As Boolean
        Dim myProcesses As Process()

        myProcesses = System.Diagnostics.Process.GetProcessesByName("wppos1")

        If myProcesses.Length = 0 Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Columns(name) gives Nothing for an unknown name, so reading Index throws and the exception
    ''' is swallowed. The function then returns its default 0, which cannot be told apart from a
    ''' real column at index 0.
    ''' </summary>
    Public Function FnumCol(ByVal dg As DataGridView, ByVal nomeColonna As String) As Integer

        Try
            FnumCol = dg.Columns(nomeColonna).Index

        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Returns True only for a column that exists and is visible. A hidden column gives False; a
    ''' missing one shows the exception text in a message box and then also returns False.
    ''' </summary>
    Public Function VerEsistenzaNomeCOl(ByVal dg As DataGridView, ByVal nomeColonna As String) As Boolean
        Try
            If dg.Columns.Item(nomeColonna).Visible = True Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' With no declared return type, the cell value comes back as Object and may be Nothing or
    ''' DBNull. An unknown column name or a row index outside the grid throws to the caller.
    ''' </summary>
    Public Function F_ValCella(dg As DataGridView, nomeColonna As String, numRIga As Integer)
        Dim idColonna As Integer = dg.Columns(nomeColonna).Index
        Return dg.Item(idColonna, numRIga).Value
    End Function

    ''' <summary>
    ''' The flag is read from TAB_PARAMETRI with no filter. The result is an Object holding a
    ''' Boolean, since no return type is declared.
    ''' </summary>
    Public Function verificaProponiLottoConScadImmed()

        Dim bitPropongListinoScadImmed As Boolean = cl.sqlScalar_bit("SELECT ProponiLottoScadImmediata FROM TAB_PARAMETRI")
        If bitPropongListinoScadImmed = True Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Same pattern as verificaProponiLottoConScadImmed, reading IncrementaQtaInRigaDoc instead.
    ''' </summary>
    Public Function verificaIncremQtaNeiDoc()

        Dim bitIncremQtaNeiDoc As Boolean = cl.sqlScalar_bit("SELECT IncrementaQtaInRigaDoc FROM TAB_PARAMETRI")
        If bitIncremQtaNeiDoc = True Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' The condition is passed as text that starts with " AND", which SQL_ContaRecord_MovimentazioneArticoli
    ''' appends to its own WHERE. Any count above 0 means the anagrafica has movements.
    ''' </summary>
    Public Function verEsistenzaMovimentiPerNominativo(intIDAnagrafica As Integer) As Boolean
        Dim strWhere As String = " AND IDAnagrafica = '" & intIDAnagrafica & "'"
        Dim intNumMov As Integer = ModSQL_MOvimentazione.SQL_ContaRecord_MovimentazioneArticoli(strWhere)

        If intNumMov > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    'Function di ritorno della somma della qta da consegnare
    Public Function SQL_SommaQtaDaConsegnare(intIDDoc As Integer) As Single

        ' Sums QtaDaConsegnare over the document's detail rows, so rows with 2, 3.5 and 0 give
        ' 5.5. The scalar is fetched twice on the same open connection, once for the test and once
        ' for the value. On failure the message goes only to the console, and the function ends
        ' without Return, so the caller gets Single's default 0.
        Dim valTotQtaresidua As Single = 0
        Dim sb As New Text.StringBuilder

        'QUERY 
        Dim SERV_Str_sql =
            "SELECT SUM(QtaDaConsegnare) AS SommaQtaResidua " &
            "FROM TabDocumenti_Dettaglio " &
            "WHERE (IDDocumento = '" & intIDDoc & "') "

        Using serv_ConnSql As New SqlClient.SqlConnection(DB_connessione.strConnServer)
            Dim serv_Command As New SqlClient.SqlCommand(SERV_Str_sql, serv_ConnSql)
            Try
                serv_ConnSql.Open()
                If IsDBNull(serv_Command.ExecuteScalar) OrElse serv_Command.ExecuteScalar = Nothing Then
                    valTotQtaresidua = 0
                Else
                    valTotQtaresidua = Convert.ToSingle(serv_Command.ExecuteScalar())
                End If


                serv_ConnSql.Close()
                Return valTotQtaresidua
            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Two lookups: first the IDUtente stored on the document, then that user's NomeUtente,
    ''' returned after the "Documento salvato da: " label.
    ''' </summary>
    Public Function RecuperaNomeUtenteDoc(intIdDoc As Integer) As String

        Dim intIDUtente As Integer = cl._sqlScalar_int("Select IDUtente from TabDocumenti where IDDocumento = '" & intIdDoc & "'", Nothing)

        Return "Documento salvato da: " & cl.sqlScalar_str("Select NomeUtente from UTENTI where IDUtente = '" & intIDUtente & "'")


    End Function

    ''' <summary>
    ''' Reads the id of the document generated from intIDDoc, filtered by the current company, so a
    ''' document of another company finds no row. On failure a message is shown and the function
    ''' ends without Return, giving 0.
    ''' </summary>
    Public Function SQL_RicavaIDDocGenerato(intIDDoc As Integer) As Integer
        Dim intIDDocGenerato As Integer

        Dim SERV_Str_sql As String

        SERV_Str_sql = "SELECT IDDocGenerato FROM TabDocumenti WHERE IDAzienda = '" & intIDAziendaCorrente & "' " &
                       "AND IDDocumento = '" & intIDDoc & "'"

        Dim serv_ConnSql As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        Dim serv_Command As New SqlClient.SqlCommand(SERV_Str_sql, serv_ConnSql)
        Try
            serv_ConnSql.Open()
            If IsDBNull(serv_Command.ExecuteScalar) OrElse serv_Command.ExecuteScalar = Nothing Then
                intIDDocGenerato = 0
            Else
                intIDDocGenerato = CInt(serv_Command.ExecuteScalar())
            End If

            serv_ConnSql.Close()
            Return intIDDocGenerato
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Same lookup as SQL_RicavaIDDocGenerato, but for IDTipoDocGenerato; a failure likewise yields
    ''' 0.
    ''' </summary>
    Public Function SQL_RicavaIDTipoDocGenerato(intIDDoc As Integer) As Integer
        Dim intIDTipoDocGenerato As Integer

        Dim SERV_Str_sql As String

        SERV_Str_sql = "SELECT IDTipoDocGenerato FROM TabDocumenti WHERE IDAzienda = '" & intIDAziendaCorrente & "' " &
                       "AND IDDocumento = '" & intIDDoc & "'"

        Dim serv_ConnSql As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        Dim serv_Command As New SqlClient.SqlCommand(SERV_Str_sql, serv_ConnSql)
        Try
            serv_ConnSql.Open()
            If IsDBNull(serv_Command.ExecuteScalar) OrElse serv_Command.ExecuteScalar = Nothing Then
                intIDTipoDocGenerato = 0
            Else
                intIDTipoDocGenerato = CInt(serv_Command.ExecuteScalar())
            End If

            serv_ConnSql.Close()
            Return intIDTipoDocGenerato
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Works in two steps: SQL_RicavaIDDocGenerato finds the generated document's id on its own
    ''' connection, then DescrizioneDoc is read for that id in the current company. When the first
    ''' step gives 0, the second query looks up id 0. On failure a message is shown and Nothing is
    ''' returned.
    ''' </summary>
    Public Function SQL_RicavaTipoDocGenerato(intIDDoc As Integer) As String
        Dim strTipoDocGenerato As String

        Dim intIDDocGenerato = SQL_RicavaIDDocGenerato(intIDDoc)

        Dim SERV_Str_sql As String

        SERV_Str_sql = "SELECT DescrizioneDoc FROM TabDocumenti WHERE IDAzienda = '" & intIDAziendaCorrente & "' " &
                       "AND IDDocumento = '" & intIDDocGenerato & "'"

        Dim serv_ConnSql As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        Dim serv_Command As New SqlClient.SqlCommand(SERV_Str_sql, serv_ConnSql)
        Try
            serv_ConnSql.Open()
            If IsDBNull(serv_Command.ExecuteScalar) OrElse serv_Command.ExecuteScalar = Nothing Then
                strTipoDocGenerato = Nothing
            Else
                strTipoDocGenerato = CStr(serv_Command.ExecuteScalar())
            End If

            serv_ConnSql.Close()
            Return strTipoDocGenerato
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function


    ''' <summary>
    ''' Order matters. The first call clears the default flag on every bank of the anagrafica in the
    ''' current company, and the second sets it on the chosen bank. If the two were swapped, the
    ''' clear would undo the new default whenever that bank belongs to the same anagrafica.
    ''' </summary>
    Public Sub ImpostaBancaPredefinita(intIDAnagrafica As Integer, intIDbancaPredef As Integer)
        SQL_AnnullaBancaPredefinita(intIDAnagrafica)
        SQL_IMpostaBancaPredefinita(intIDbancaPredef)
    End Sub

    ''' <summary>
    ''' The Booleans are concatenated into the SQL as 'False' and 'True', which SQL Server converts
    ''' to bit values. Only rows currently flagged True for this anagrafica and the current company
    ''' are touched.
    ''' </summary>
    Public Sub SQL_AnnullaBancaPredefinita(intIDAnagrafica As Integer)

        Dim serv_Sql As String
        Dim SERV_Conn_Sql As New SqlClient.SqlConnection(DB_connessione.strConnServer)

        SERV_Conn_Sql.Open()

        Dim newValuePred As Boolean = False
        Dim CurrentValuePred As Boolean = True

        serv_Sql = "UPDATE TabBanche " &
                    " SET [Predefinito] = '" & newValuePred & "'" &
                    " WHERE IDAzienda = '" & intIDAziendaCorrente & "'" &
                    " AND IDAnagrafica = '" & intIDAnagrafica & "'" &
                    " AND Predefinito = '" & CurrentValuePred & "'"

        Dim Serv_command As New SqlClient.SqlCommand(serv_Sql, SERV_Conn_Sql)
        Serv_command.ExecuteReader()
        SERV_Conn_Sql.Close()

    End Sub

    ''' <summary>
    ''' Sets the flag by IDBanca alone, with no company or anagrafica filter. Called after
    ''' SQL_AnnullaBancaPredefinita, as ImpostaBancaPredefinita does, it leaves one default for the
    ''' anagrafica.
    ''' </summary>
    Public Sub SQL_IMpostaBancaPredefinita(intIDbancaPredef As Integer)

        Dim serv_Sql As String
        Dim SERV_Conn_Sql As New SqlClient.SqlConnection(DB_connessione.strConnServer)

        SERV_Conn_Sql.Open()

        Dim newValuePred As Boolean = True

        serv_Sql = "UPDATE TabBanche " &
                    " SET [Predefinito] = '" & newValuePred & "'" &
                    " WHERE IDBanca = '" & intIDbancaPredef & "'"

        Dim Serv_command As New SqlClient.SqlCommand(serv_Sql, SERV_Conn_Sql)
        Serv_command.ExecuteReader()
        SERV_Conn_Sql.Close()

    End Sub

    ''' <summary>
    ''' Inserts one bank row and returns its id, read back as MAX(IDBanca) for the anagrafica. When
    ''' VerificaLunghezzaNulla.Len2 reports zero length for txtHomeBanking, the column is left out
    ''' of the INSERT, so it keeps the database default. Inserting with bitPredefinito True does not
    ''' clear other defaults; ImpostaBancaPredefinita does that. Any failure shows a message box,
    ''' and the function ends without Return, giving 0.
    ''' </summary>
    Public Function InserisciinTabBanche(bitPredefinito As Boolean, txtBanca As String, txtIBAN As String, txtCIN As String, txtABI As String, txtCAB As String, txtCCNum As String, txtBIC As String, txtIDAnagrafica As Integer, intTipoContatto As Integer, txtTipoNominativo As String, txtHomeBanking As String, txtCodiceSIA As String) As Integer

        ' *****************************************************'
        ' **** INSERIMENTO IN TABELLA BANCHE DATI ANAGRAFICI **'
        ' *****************************************************'

        Try

            Dim serv_SqlIns As String

            ' This test and the one guarding @HomeBanking below must stay in step, since a
            ' @HomeBanking placeholder without its parameter makes the command fail.
            If VerificaLunghezzaNulla.Len2(txtHomeBanking) = 0 Then
                serv_SqlIns = "INSERT INTO TabBanche " &
                    "([NomeBanca],[IBAN],[CIN],[ABI],[CAB],[CCNum],[BIC],[IDAzienda],[IDAnagrafica],[IDTipoContatto]," &
                    "[DescrizioneContatto],[Predefinito], [CodiceSIA]) " &
                    "VALUES (@NomeBanca,@IBAN,@CIN,@ABI,@CAB,@CCNum,@BIC,@IDAzienda,@IDAnagrafica," &
                    "@IDTipoContatto,@DescrizioneContatto,@Predefinito, @CodiceSIA) "
            Else
                serv_SqlIns = "INSERT INTO TabBanche " &
                     "([NomeBanca],[IBAN],[CIN],[ABI],[CAB],[CCNum],[BIC],[IDAzienda],[IDAnagrafica],[IDTipoContatto]," &
                     "[DescrizioneContatto],[Predefinito],[HomeBanking], [CodiceSIA]) " &
                     "VALUES (@NomeBanca,@IBAN,@CIN,@ABI,@CAB,@CCNum,@BIC,@IDAzienda,@IDAnagrafica," &
                     "@IDTipoContatto,@DescrizioneContatto,@Predefinito,@HomeBanking, @CodiceSIA) "
            End If


            Dim serv_cmd As SqlClient.SqlCommand = cl._command_for_SqlCommand(serv_SqlIns)

            serv_cmd.Parameters.AddWithValue("@NomeBanca", Trim(txtBanca))
            serv_cmd.Parameters.AddWithValue("@IBAN", Trim(txtIBAN))
            serv_cmd.Parameters.AddWithValue("@CIN", Trim(txtCIN))
            serv_cmd.Parameters.AddWithValue("@ABI", Trim(txtABI))
            serv_cmd.Parameters.AddWithValue("@CAB", Trim(txtCAB))
            serv_cmd.Parameters.AddWithValue("@CCNum", Trim(txtCCNum))
            serv_cmd.Parameters.AddWithValue("@BIC", Trim(txtBIC))
            serv_cmd.Parameters.AddWithValue("@IDAzienda", intIDAziendaCorrente)
            ' txtIDAnagrafica is an Integer, and the same value filters the MAX lookup below.
            serv_cmd.Parameters.AddWithValue("@IDAnagrafica", txtIDAnagrafica)
            serv_cmd.Parameters.AddWithValue("@IDTipoContatto", intTipoContatto)
            serv_cmd.Parameters.AddWithValue("@DescrizioneContatto", Trim(txtTipoNominativo))
            serv_cmd.Parameters.AddWithValue("@Predefinito", bitPredefinito)

            If VerificaLunghezzaNulla.Len2(txtHomeBanking) <> 0 Then
                serv_cmd.Parameters.AddWithValue("@HomeBanking", Trim(txtHomeBanking))
            End If

            serv_cmd.Parameters.AddWithValue("@CodiceSIA", Trim(txtCodiceSIA))

            Try
                serv_cmd.Connection.Open()
                serv_cmd.ExecuteNonQuery()
                ' The connection is closed before the id is read back through cl._sqlScalar_int.
                serv_cmd.Connection.Close()

                Return cl._sqlScalar_int("SELECT MAX(IDBanca) AS UltimoID FROM TabBanche WHERE IDAnagrafica='" & txtIDAnagrafica & "'", Nothing)

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Overwrites every field of the bank row identified by intIDBanca, IDAzienda included, which
    ''' becomes the current company. When HomeBanking is empty, serv_Sql_HomeBanking stays Nothing,
    ''' which &amp; joins as empty text, so the stored HomeBanking value is left unchanged. An
    ''' unknown intIDBanca updates no rows and raises no error.
    ''' </summary>
    Public Sub MOdificaInTabBanche(bitPredefinito As Boolean, txtBanca As String, txtIBAN As String, txtCIN As String, txtABI As String, txtCAB As String, txtCCNum As String, txtBIC As String, txtIDAnagrafica As Integer, intTipoContatto As Integer, txtTipoNominativo As String, txtHomeBanking As String, txtCodiceSIA As String, intIDBanca As Integer)
        Dim serv_Sql_HomeBanking As String

        If VerificaLunghezzaNulla.Len2(txtHomeBanking) <> 0 Then
            serv_Sql_HomeBanking = ",[HomeBanking] = @HomeBanking "
        End If


        Dim serv_SqlUpd As String

        serv_SqlUpd = "UPDATE TabBanche " &
              "SET [NomeBanca] = @NomeBanca " &
              ",[IBAN] = @IBAN " &
              ",[CIN] = @CIN " &
              ",[ABI] = @ABI " &
              ",[CAB] = @CAB " &
              ",[CCNum] = @CCNum " &
              ",[BIC] = @BIC " &
              ",[IDAzienda] = @IDAzienda " &
              ",[IDAnagrafica] = @IDAnagrafica " &
              ",[IDTipoContatto] = @IDTipoContatto " &
              ",[DescrizioneContatto] = @DescrizioneContatto " &
              ",[Predefinito] = @Predefinito " &
              serv_Sql_HomeBanking &
              ",[CodiceSIA] = @CodiceSIA " &
              " WHERE IDBanca = '" & intIDBanca & "'"


        Dim serv_cmd As SqlClient.SqlCommand = cl._command_for_SqlCommand(serv_SqlUpd)
        ' Aggiunta parametri per evitare SQL injection

        serv_cmd.Parameters.AddWithValue("@NomeBanca", Trim(txtBanca))
        serv_cmd.Parameters.AddWithValue("@IBAN", Trim(txtIBAN))
        serv_cmd.Parameters.AddWithValue("@CIN", Trim(txtCIN))
        serv_cmd.Parameters.AddWithValue("@ABI", Trim(txtABI))
        serv_cmd.Parameters.AddWithValue("@CAB", Trim(txtCAB))
        serv_cmd.Parameters.AddWithValue("@CCNum", Trim(txtCCNum))
        serv_cmd.Parameters.AddWithValue("@BIC", Trim(txtBIC))
        serv_cmd.Parameters.AddWithValue("@IDAzienda", intIDAziendaCorrente)
        serv_cmd.Parameters.AddWithValue("@IDAnagrafica", txtIDAnagrafica)
        serv_cmd.Parameters.AddWithValue("@IDTipoContatto", intTipoContatto)
        serv_cmd.Parameters.AddWithValue("@DescrizioneContatto", Trim(txtTipoNominativo))
        serv_cmd.Parameters.AddWithValue("@Predefinito", bitPredefinito)

        If VerificaLunghezzaNulla.Len2(txtHomeBanking) <> 0 Then
            ' HomeBanking goes through Mod_FunzioniSQL.Apici here, where InserisciinTabBanche uses
            ' Trim.
            serv_cmd.Parameters.AddWithValue("@HomeBanking", Mod_FunzioniSQL.Apici(txtHomeBanking))
        End If
        serv_cmd.Parameters.AddWithValue("@CodiceSIA", Trim(txtCodiceSIA))

        Try
            serv_cmd.Connection.Open()
            serv_cmd.ExecuteNonQuery()
            serv_cmd.Connection.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ' Inserimento Destinazioni merce per cliente
    Public Function InsDestinazioneMerce(intIDAnagrafica As Integer, txtDest_Denominazione As String, cmbTipoDestinazione As String, txtDest_Indirizzo As String, txtDest_CAP As String, txtDest_Città As String, txtDest_Prov As String, txtDest_Tel1 As String, txtDest_Tel2 As String, txtDest_Fax As String, txtDest_Stato As String) As Integer

        ' Inserts one delivery address and returns its id, read back as MAX(IDDestinazione) for
        ' the anagrafica. The columns ending in 2 receive the name, address, city, province,
        ' postcode and country parameters. The affected row count goes only to the console. Any
        ' failure shows a message box and returns 0.
        Try
            Dim serv_sqlInsCliente As String = "INSERT INTO DestinazioneMerce " &
                    "([IDAnagrafica],[SocietàCL2],[Indirizzo2],[Città2],[Provincia2],[CAP2],[Nazione2],[TipoDestinazione],[Telefono],[Telefono2],[Fax]) " &
                    "VALUES (@IDAnagrafica,@SocietàCL2,@Indirizzo2,@Città2,@Provincia2,@CAP2,@Nazione2,@TipoDestinazione,@Telefono,@Telefono2,@Fax) "


            Using serv_ConnSql As New SqlClient.SqlConnection(DB_connessione.strConnServer)
                Dim serv_cmd As New SqlClient.SqlCommand(serv_sqlInsCliente, serv_ConnSql)

                serv_cmd.Parameters.AddWithValue("@IDAnagrafica", intIDAnagrafica)
                serv_cmd.Parameters.AddWithValue("@SocietàCL2", Trim(txtDest_Denominazione))
                serv_cmd.Parameters.AddWithValue("@Indirizzo2", Trim(txtDest_Indirizzo))
                serv_cmd.Parameters.AddWithValue("@Città2", Trim(txtDest_Città))
                serv_cmd.Parameters.AddWithValue("@Provincia2", Trim(txtDest_Prov))
                serv_cmd.Parameters.AddWithValue("@CAP2", Trim(txtDest_CAP))
                serv_cmd.Parameters.AddWithValue("@Nazione2", Trim(txtDest_Stato))
                serv_cmd.Parameters.AddWithValue("@TipoDestinazione", Trim(cmbTipoDestinazione))
                serv_cmd.Parameters.AddWithValue("@Telefono", Trim(txtDest_Tel1))
                serv_cmd.Parameters.AddWithValue("@Telefono2", Trim(txtDest_Tel2))
                serv_cmd.Parameters.AddWithValue("@Fax", Trim(txtDest_Fax))

                Try

                    serv_ConnSql.Open()
                    Dim rowsAffected As Integer = serv_cmd.ExecuteNonQuery()
                    Console.WriteLine("RowsAffected: {0}", rowsAffected)
                    serv_ConnSql.Close()

                    Return cl._sqlScalar_int("SELECT MAX(IDDestinazione) AS UltimoID FROM DestinazioneMerce WHERE IDAnagrafica ='" & intIDAnagrafica & "'", Nothing)

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End Using

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function

    'Update Destinazioni merce per cliente
    Public Sub UpdDestinazioneMerce(intIDAnagrafica As Integer, txtDest_Denominazione As String, cmbTipoDestinazione As String, txtDest_Indirizzo As String, txtDest_CAP As String, txtDest_Città As String, txtDest_Prov As String, txtDest_Tel1 As String, txtDest_Tel2 As String, txtDest_Fax As String, txtDest_Stato As String, intIDDestinazioneMerce As Integer)
        ' Rewrites every field of the destination with id intIDDestinazioneMerce, IDAnagrafica
        ' included, so an address can be moved to another anagrafica. Failures show a message box,
        ' and an unknown id updates no rows without any message.
        Try
            Dim serv_sqlInsCliente As String = "UPDATE DestinazioneMerce " &
                    "SET [IDAnagrafica] = @IDAnagrafica " &
                    ",[SocietàCL2] = @SocietàCL2 " &
                    ",[Indirizzo2] = @Indirizzo2 " &
                    ",[Città2] = @Città2 " &
                    ",[Provincia2] = @Provincia2 " &
                    ",[Nazione2] = @Nazione2 " &
                    ",[CAP2] = @CAP2 " &
                    ",[TipoDestinazione] = @TipoDestinazione " &
                    ",[Telefono] = @Telefono " &
                    ",[Telefono2] = @Telefono2 " &
                    ",[Fax] = @Fax " &
                    " WHERE IDDestinazione = '" & intIDDestinazioneMerce & "'"

            Using serv_ConnSql As New SqlClient.SqlConnection(DB_connessione.strConnServer)
                Dim serv_cmd As New SqlClient.SqlCommand(serv_sqlInsCliente, serv_ConnSql)

                serv_cmd.Parameters.AddWithValue("@IDAnagrafica", intIDAnagrafica)
                serv_cmd.Parameters.AddWithValue("@SocietàCL2", Trim(txtDest_Denominazione))
                serv_cmd.Parameters.AddWithValue("@Indirizzo2", Trim(txtDest_Indirizzo))
                serv_cmd.Parameters.AddWithValue("@Città2", Trim(txtDest_Città))
                serv_cmd.Parameters.AddWithValue("@Provincia2", Trim(txtDest_Prov))
                serv_cmd.Parameters.AddWithValue("@CAP2", Trim(txtDest_CAP))
                serv_cmd.Parameters.AddWithValue("@Nazione2", Trim(txtDest_Stato))
                serv_cmd.Parameters.AddWithValue("@TipoDestinazione", Trim(cmbTipoDestinazione))
                serv_cmd.Parameters.AddWithValue("@Telefono", Trim(txtDest_Tel1))
                serv_cmd.Parameters.AddWithValue("@Telefono2", Trim(txtDest_Tel2))
                serv_cmd.Parameters.AddWithValue("@Fax", Trim(txtDest_Fax))

                Try

                    serv_ConnSql.Open()
                    Dim rowsAffected As Integer = serv_cmd.ExecuteNonQuery()
                    Console.WriteLine("RowsAffected: {0}", rowsAffected)
                    serv_ConnSql.Close()

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End Using

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ' Il calcolo arrotonda spesso per difetto
    Public Function CalcolaUltimaRata(intNumDiRate As Integer, intNumRataCorr As Integer, valImportoRata As Decimal, valImportoDoc As Decimal) As Decimal


        ' FormatNumber rounds to 2 decimals and returns text that is converted back to Decimal, so
        ' the rate used below is rounded; for example, 33.3333 becomes 33.33.
        valImportoRata = FormatNumber(valImportoRata, 2)

        Dim valTotRatePrec As Decimal

        ' Only the last instalment absorbs the rounding difference, with intNumDiRate × the
        ' rounded rate standing for the total of all instalments. Example: a 100.00 document in 3
        ' instalments of 33.33 gives 99.99 and a difference of 0.01, so the third instalment
        ' returns 33.34 and the first two return 33.33.
        If intNumDiRate = intNumRataCorr Then
            ' calcolo differenza totale netto tra la somma delle rate e il totale documento
            valTotRatePrec = valImportoRata * intNumDiRate

            Dim diffNetto As Decimal = valImportoDoc - valTotRatePrec

            Return valImportoRata + diffNetto

        Else
            Return valImportoRata
        End If

    End Function

End Module
