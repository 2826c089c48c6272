' Deletes an article together with the rows that reference it in related tables, and reads,
' inserts and updates bill-of-materials rows in ARTICOLI_PROD, where IDArticolo is the assembled
' article and IDArtProd is the component article. SQL_ProcEliminazioneArticolo drives the
' deletion: it calls the per-table delete subs in a fixed order, reads the article's code and
' description, deletes the ARTICOLI row, and then optionally writes an activity log. Each helper
' opens its own connection from DB_connessione.strConnServer and no transaction spans them, so a
' failing step leaves the earlier deletions committed. Most delete helpers catch their exceptions
' and show a message box instead of rethrowing, so the sequence carries on after them.
Imports System.Data.SqlClient
Imports System.Text
Imports System.Windows.Forms
''' <summary>
''' Groups the article deletion sequence, the per-table delete helpers, the movement delete and the
''' demo insert-limit check.
''' </summary>
Module ModSQL_ProcEliminazArticolo

    ''' <summary>
    ''' Child rows are removed before the ARTICOLI row itself. Passing frmName = "NoLog" suppresses
    ''' the activity log; any other value becomes the first part of the logged description.
    ''' </summary>
    Public Sub SQL_ProcEliminazioneArticolo(intIDArt As Integer, frmName As String)
        'Cancello lasciando vuoti nell'ID

        SQL_EliminaListiniArticoli(intIDArt)
        ' Removes the rows where this article is the assembled product, so its own component list
        ' disappears.
        SQL_EliminaTuttiComponentiInARTICOLI_PROD(intIDArt)
        ' Removes the rows where this article is a component, taking it out of every other
        ' product's component list.
        SQL_EliminaElementoInARTICOLI_PROD(intIDArt)

        SQL_EliminaInARTICOLI_POS_VB(intIDArt)
        SQL_EliminaInARTICOLI_CLIENTE(intIDArt)
        SQL_EliminaInARTICOLI_AGENTE(intIDArt)
        ' This step deletes the variant barcode image files before the variant rows, because the
        ' file names are read from those rows.
        SQL_EliminaInBARCODE_VARIANTI(intIDArt)
        SQL_EliminaArticoloInTabUbicazione(intIDArt)


        ' Code and description are read before SQL_DeleteArticolo runs, because afterwards the row
        ' no longer exists. They are used only in the log text.
        Dim codiceArt As String = cl.sqlScalar_str($"SELECT CodiceArticolo FROM ARTICOLI WHERE IDArticolo = {intIDArt}")
        Dim descrizioneArt As String = cl.sqlScalar_str($"SELECT Descrizione FROM ARTICOLI WHERE IDArticolo = {intIDArt}")

        ' This is the only step with no Try of its own, so a failure here reaches the caller and
        ' the log is never written.
        SQL_DeleteArticolo(intIDArt)

        If frmName <> "NoLog" Then
            Dim Cassa As String = Mod_CreaFileConfig._IdentificativoCASSA()
            Dim _gLog As New GestLogAttività
            _gLog.IDUtente = intIDUtenteConnesso
            _gLog.Cassa = Cassa
            ' For example, frmName "frmArticoli", code "A01" and description "Vite" produce
            ' "frmArticoli - Cod.: A01 Descr.: Vite".
            _gLog.FormInteressata = frmName & " - Cod.: " & codiceArt & " Descr.: " & descrizioneArt
            _gLog.Data = Date.Now
            ' The deletion concerns no document, so the document and document-type IDs are logged
            ' as 0.
            _gLog.IDDocumento = 0
            _gLog.IDTipoDoc = 0
            _gLog.IDArticolo = intIDArt
            ' The operation is stored as the enum member's name text, e.g. "Eliminazione".
            _gLog.OperazioneEseguita = GestLogAttività.Operazione.Eliminazione.ToString
            _gLog.RegistraLog()
        End If
    End Sub

    ''' <summary>
    ''' Deletes only the ARTICOLI row and has no error handling, so exceptions propagate. The
    ''' integer ID is written as a quoted literal, which SQL Server converts when it compares it
    ''' with a numeric column.
    ''' </summary>
    Public Sub SQL_DeleteArticolo(ByVal intIDArt As Integer)
        Dim strSQL As String
        Using conn As New SqlConnection(DB_connessione.strConnServer)
        conn.Open()

        strSQL = "DELETE FROM ARTICOLI  WHERE " & "IDArticolo = " & "'" & intIDArt & "'"
        Dim command As New SqlCommand(strSQL, conn)
        command.ExecuteNonQuery()

        End Using
    End Sub

    'ELIMINA PER ID Documento()
    Public Sub SQL_EliminaMovimento(ByVal strIntIDDoc As String, ByVal strintIDTipoDoc As String, ByVal strintIDArticolo As String)
        ' Deletes movements of the current company (intIDAziendaCorrente), narrowed by each
        ' argument that is supplied. In VB, comparing a String with Nothing treats Nothing and ""
        ' alike, so either value skips that filter. If all three are skipped, every movement of
        ' the company is deleted.
        Try
            Dim strSQL As String
            Using conn As New SqlConnection(DB_connessione.strConnServer)
            conn.Open()
            Dim stbCondizione As New StringBuilder
            Dim intIDDoc As Integer
            Dim intIDTipoDoc As Integer
            Dim intIDArt As Integer

            If strIntIDDoc <> Nothing Then
                ' A non-numeric string makes Convert.ToInt32 throw. The Catch below then shows it,
                ' and the DELETE is never executed.
                intIDDoc = Convert.ToInt32(strIntIDDoc)
                stbCondizione.Append(" AND IDDocumento = " & "'" & intIDDoc & "'")
            End If
            If strintIDTipoDoc <> Nothing Then
                intIDTipoDoc = Convert.ToInt32(strintIDTipoDoc)
                stbCondizione.Append(" AND IDTipoDoc = " & "'" & intIDTipoDoc & "'")
            End If
            If strintIDArticolo <> Nothing Then
                intIDArt = Convert.ToInt32(strintIDArticolo)
                stbCondizione.Append(" AND IDArticolo = " & "'" & intIDArt & "'")
            End If
            ' For example, arguments ("12", "3", Nothing) produce "WHERE IDAzienda ='<company>'
            ' AND IDDocumento = '12' AND IDTipoDoc = '3'".
            strSQL = "DELETE FROM MovimentazioneArticoli WHERE " & "IDAzienda ='" & intIDAziendaCorrente & "'" & stbCondizione.ToString.Substring(0)

            Dim command As New SqlCommand(strSQL, conn)
            command.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            ' Errors are shown to the user and swallowed, so callers cannot tell whether the
            ' delete happened.
            MessageBox.Show("Errore nelle sub : SQL_EliminaMovimento(" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Removes every price-list row of the article in TabListiniPrezzi.
    ''' </summary>
    Public Sub SQL_EliminaListiniArticoli(ByVal intIDArt As Integer)
        Try
            Dim strSQL As String
            Using conn As New SqlConnection(DB_connessione.strConnServer)
            conn.Open()
            Dim stbCondizione As New StringBuilder

            strSQL = "DELETE FROM TabListiniPrezzi WHERE " & "IDArticolo ='" & intIDArt & "'" & stbCondizione.ToString.Substring(0)

            Dim command As New SqlCommand(strSQL, conn)
            command.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MessageBox.Show("Errore nelle sub : SQL_EliminaListiniArticoli(" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Matches on IDArtProd, the component column, so every product that used this article as a
    ''' component loses that line.
    ''' </summary>
    Public Sub SQL_EliminaElementoInARTICOLI_PROD(ByVal intIDArticolo As Integer)
        Try
            Dim strSQL As String
            Using conn As New SqlConnection(DB_connessione.strConnServer)
            conn.Open()
            Dim stbCondizione As New StringBuilder

            strSQL = "DELETE FROM ARTICOLI_PROD WHERE " & "IDArtProd ='" & intIDArticolo & "'" & stbCondizione.ToString.Substring(0)

            Dim command As New SqlCommand(strSQL, conn)
            command.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MessageBox.Show("Errore nelle sub : SQL_EliminaElementoInARTICOLI_PROD(" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Matches on IDArticolo, the assembled-product column, removing the article's whole component
    ''' list.
    ''' </summary>
    Public Sub SQL_EliminaTuttiComponentiInARTICOLI_PROD(ByVal intIDArticolo As Integer)
        Try
            Dim strSQL As String
            Using conn As New SqlConnection(DB_connessione.strConnServer)
            conn.Open()
            Dim stbCondizione As New StringBuilder

            strSQL = "DELETE FROM ARTICOLI_PROD WHERE " & "IDArticolo ='" & intIDArticolo & "'" & stbCondizione.ToString.Substring(0)

            Dim command As New SqlCommand(strSQL, conn)
            command.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MessageBox.Show("Errore nelle sub : SQL_EliminaTuttiComponentiInARTICOLI_PROD(" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Derives the image path from ARTICOLI.Barcode, so it must run while the article row still
    ''' exists. For example, barcode "8001234" maps to StartupPath\ArchivioBarcode\8001234.jpg. A
    ''' missing file is ignored.
    ''' </summary>
    Public Sub EliminaImmagineBarcodeArticolo(ByVal intIDArt As Integer)

        Dim Barcode As String = cl.sqlScalar_str("SELECT Barcode FROM ARTICOLI WHERE IDArticolo ='" & intIDArt & "'")
        Dim path1 As String = Application.StartupPath & "\ArchivioBarcode\" & Barcode & ".jpg"

        If IO.File.Exists(path1) = True Then
            IO.File.Delete(path1)
        End If
    End Sub

    ''' <summary>
    ''' Images go first because their names come from the BARCODE_VARIANTI rows deleted next. If a
    ''' file delete throws, the Catch skips the row deletion as well.
    ''' </summary>
    Public Sub SQL_EliminaInBARCODE_VARIANTI(ByVal intIDArt As Integer)
        Try
            EliminaImmagineBARCODE_VARIANTI(intIDArt)
            Dim strSQL As String
            Using conn As New SqlConnection(DB_connessione.strConnServer)
            conn.Open()
            Dim stbCondizione As New StringBuilder

            strSQL = "DELETE FROM BARCODE_VARIANTI WHERE " & "IDArticolo ='" & intIDArt & "'" & stbCondizione.ToString.Substring(0)

            Dim command As New SqlCommand(strSQL, conn)
            command.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MessageBox.Show("Errore nelle sub : SQL_EliminaInBARCODE_VARIANTI(" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes one image file for each variant barcode of the article. Rows with a NULL barcode are
    ''' skipped, and files that do not exist are ignored.
    ''' </summary>
    Public Sub EliminaImmagineBARCODE_VARIANTI(ByVal intIDArt As Integer)
        Dim ds As New DataSet
        ' The returned DataSet replaces the one created above. The table name "ARTICOLI" is only
        ' the label given to the filled table.
        ds = cl._DataSet("SELECT Barcode FROM BARCODE_VARIANTI WHERE IDArticolo = '" & intIDArt & "'", "ARTICOLI")
        Dim Bcode As String = Nothing
        Dim Path1 As String = Nothing
        ' With no variant rows the loop body never runs and nothing is deleted.
        For i = 0 To ds.Tables(0).Rows.Count - 1
            If ds.Tables(0).Rows(i)("Barcode") IsNot DBNull.Value Then
                Bcode = ds.Tables(0).Rows(i)("Barcode").ToString
                Path1 = Application.StartupPath & "\ArchivioBarcode\" & Bcode & ".jpg"

                If IO.File.Exists(Path1) = True Then
                    IO.File.Delete(Path1)
                End If
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Removes the article's storage-location rows.
    ''' </summary>
    Public Sub SQL_EliminaArticoloInTabUbicazione(ByVal intIDArt As Integer)
        Try
            Dim strSQL As String
            Using conn As New SqlConnection(DB_connessione.strConnServer)
            conn.Open()
            Dim stbCondizione As New StringBuilder

            strSQL = "DELETE FROM TabUbicazioneArticolo WHERE " & "IDArticolo ='" & intIDArt & "'" & stbCondizione.ToString.Substring(0)

            Dim command As New SqlCommand(strSQL, conn)
            command.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MessageBox.Show("Errore nelle sub : SQL_EliminaArticoloInTabUbicazione(" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Removes the article's rows in ARTICOLI_POS_VB.
    ''' </summary>
    Public Sub SQL_EliminaInARTICOLI_POS_VB(ByVal intIDArt As Integer)
        Try
            Dim strSQL As String
            Using conn As New SqlConnection(DB_connessione.strConnServer)
            conn.Open()
            Dim stbCondizione As New StringBuilder

            strSQL = "DELETE FROM ARTICOLI_POS_VB WHERE " & "IDArticolo ='" & intIDArt & "'" & stbCondizione.ToString.Substring(0)

            Dim command As New SqlCommand(strSQL, conn)
            command.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MessageBox.Show("Errore nelle sub : SQL_EliminaInARTICOLI_POS_VB(" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Removes the article's rows in ARTICOLI_CLIENTE.
    ''' </summary>
    Public Sub SQL_EliminaInARTICOLI_CLIENTE(ByVal intIDArt As Integer)
        Try
            Dim strSQL As String
            Using conn As New SqlConnection(DB_connessione.strConnServer)
            conn.Open()
            Dim stbCondizione As New StringBuilder

            strSQL = "DELETE FROM ARTICOLI_CLIENTE WHERE " & "IDArticolo ='" & intIDArt & "'" & stbCondizione.ToString.Substring(0)
            Dim command As New SqlCommand(strSQL, conn)
            command.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MessageBox.Show("Errore nelle sub : SQL_EliminaInARTICOLI_CLIENTE(" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Removes the article's rows in ARTICOLI_AGENTE.
    ''' </summary>
    Public Sub SQL_EliminaInARTICOLI_AGENTE(ByVal intIDArt As Integer)
        Try
            Dim strSQL As String
            Using conn As New SqlConnection(DB_connessione.strConnServer)
            conn.Open()
            Dim stbCondizione As New StringBuilder

            strSQL = "DELETE FROM ARTICOLI_AGENTE WHERE " & "IDArticolo ='" & intIDArt & "'" & stbCondizione.ToString.Substring(0)
            Dim command As New SqlCommand(strSQL, conn)
            command.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MessageBox.Show("Errore nelle sub : SQL_EliminaInARTICOLI_AGENTE(" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when demo limiting is on and ARTICOLI already holds numMaxInsVersDemo rows
    ''' or more. For example, with a limit of 50 and 50 rows, it returns True and a further insert
    ''' should be refused.
    ''' </summary>
    Public Function LimiteMaxInserimentoSuperatoArticoli() As Boolean
        ' When demo limiting is off, the table is never queried.
        If verDemoLimitIns = False Then Return False
        Dim countDB As Integer ' * Variabile che contiene il conteggio dei record nela tabella ARTICOLI
        Dim strSQL As String = " SELECT COUNT(*) FROM ARTICOLI "
        Using conn As New SqlConnection(DB_connessione.strConnServer)
            Dim cmd As New SqlCommand(strSQL, conn)
            ' A database error is swallowed and leaves the function's return value at its default
            ' of False, so on failure the limit counts as not reached.
            Try
                conn.Open()
                countDB = Convert.ToInt32(cmd.ExecuteScalar())
                If countDB >= numMaxInsVersDemo Then
                    LimiteMaxInserimentoSuperatoArticoli = True
                Else
                    LimiteMaxInserimentoSuperatoArticoli = False
                End If
                conn.Close()
            Catch ex As Exception
            End Try
        End Using
    End Function

End Module

''' <summary>
''' Reads, inserts, updates and deletes component rows in ARTICOLI_PROD, joined to ARTICOLI for the
''' component's supplier and stock data.
''' </summary>
Module ModSQL_TabArticoli_Prod


    ''' <summary>
    ''' strCondizione is appended verbatim right after the join, so it must begin with a space and
    ''' its own WHERE, e.g. " WHERE ARTICOLI_PROD.IDArticolo = 5". strOrdinaPer is added after ORDER
    ''' BY. Because the join is a LEFT OUTER JOIN, component rows with no matching article still
    ''' come back, with NULL supplier and availability.
    ''' </summary>
    Public Function SQL_DSTabARTICOLI_PROD(ByVal strCondizione As String, ByVal strOrdinaPer As String) As DataSet
        Dim strSQL As String
        Dim stbCondizione As New StringBuilder
        If strCondizione <> Nothing Then
            stbCondizione.Append(strCondizione)
        End If
        If strOrdinaPer <> Nothing Then
            stbCondizione.Append(" ORDER BY " & strOrdinaPer)
        End If
        strSQL = "SELECT ARTICOLI_PROD.ID, ARTICOLI_PROD.IDArticolo, ARTICOLI_PROD.IDArtProd," &
                 " ARTICOLI_PROD.CodArticoloProd, " &
                 " ARTICOLI_PROD.DescrizioneProd, ARTICOLI_PROD.Quantità, ARTICOLI_PROD.PrezzoFornitore, ARTICOLI_PROD.IDCodiceIva," &
                 " ARTICOLI.UltimoFornitore, ARTICOLI.IDAnagraficaFornitore, ARTICOLI_PROD.Provvigione, ARTICOLI_PROD.IDMovArticoli," &
                 " ARTICOLI_PROD.IDTipoConto, ARTICOLI_PROD.IDCategoriaProd, ARTICOLI_PROD.IDTipologia, ARTICOLI.QtàDisponibile" &
                 " FROM  ARTICOLI_PROD LEFT OUTER JOIN" &
                 " ARTICOLI ON ARTICOLI_PROD.IDArtProd = ARTICOLI.IDArticolo" & stbCondizione.ToString.Substring(0)

        ' Leaving the Using block on Return disposes the connection after the DataSet has been
        ' filled.
        Using conn As New SqlConnection(DB_connessione.strConnServer)
        Dim da As New SqlDataAdapter(strSQL, conn)
        Dim ds As New DataSet

        conn.Open()
        da.Fill(ds, "ARTICOLI_PROD")
        Return ds
        End Using
    End Function

    ''' <summary>
    ''' Deletes the same rows as SQL_EliminaTuttiComponentiInARTICOLI_PROD, i.e. the component list
    ''' of the article given by IDArticolo.
    ''' </summary>
    Public Sub SQL_EliminaInArticolo_Prod(ByVal intIDArticolo As Integer)
        Try
            Dim strSQL As String
            Using conn As New SqlConnection(DB_connessione.strConnServer)
            conn.Open()

            strSQL = "DELETE FROM ARTICOLI_PROD " & " WHERE IDArticolo = " & "'" & intIDArticolo & "'"
            Dim command As New SqlCommand(strSQL, conn)
            command.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MessageBox.Show("Errore nelle sub : SQL_EliminaInArticolo_Prod(" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Updates every component row whose IDArtProd is intIDArt. This copies the component's current
    ''' price, VAT code, code, description, category and type into each product that uses it. There
    ''' is no Catch, so errors reach the caller.
    ''' </summary>
    Public Sub SQL_AggiornaPrezzoInARTICOLI_PROD(ByVal intIDArt As Integer, ByVal valPrezzoImponibile As Decimal,
                                                ByVal intidCodIva As Integer, ByVal strCodArticolo As String,
                                                ByVal strDescrizioneProd As String,
                                                 ByVal intIDCategoriaProd As Integer,
                                                 ByVal intIDTipologia As Integer)
        Dim strSQL As String
        Dim conn As New SqlConnection(DB_connessione.strConnServer)
        conn.Open()
        ' Decimal.ToString follows the current culture. Replacing the comma turns, for example,
        ' 12,50 into "12.50", which SQL Server reads as a decimal.
        Dim strValPrezzoImponibile As String = Convert.ToString(valPrezzoImponibile)
        strValPrezzoImponibile = strValPrezzoImponibile.ToString.Replace(",", ".")

        strSQL = "UPDATE ARTICOLI_PROD " &
                    "SET [PrezzoFornitore]= " & "'" & strValPrezzoImponibile & "'," &
                    "[IDCodiceIva] = " & "'" & intidCodIva & "'," &
                    "[CodArticoloProd] = @CodArticoloProd," &
                    "[DescrizioneProd] = @DescrizioneProd," &
                    "[IDCategoriaProd] = " & "'" & intIDCategoriaProd & "'," &
                    "[IDTipologia] = " & "'" & intIDTipologia & "' " &
                   "WHERE IDArtProd = " & "'" & intIDArt & "'"

        Dim command As New SqlCommand(strSQL, conn)
        ' A Nothing code or description is stored as an empty string rather than sent as a missing
        ' parameter value.
        command.Parameters.AddWithValue("@CodArticoloProd", If(strCodArticolo, String.Empty))
        command.Parameters.AddWithValue("@DescrizioneProd", If(strDescrizioneProd, String.Empty))
        command.ExecuteNonQuery()
        conn.Close()
    End Sub

    ''' <summary>
    ''' Returns True when the article has at least one component row. A Nothing or empty argument
    ''' adds no filter, so the count covers the whole table.
    ''' </summary>
    Public Function SQL_VerifEsistIDArtInARTICOLI_PROD(ByVal strIDArticolo As String) As Boolean
        Dim strSQL As String
        Dim stbCondizione As New StringBuilder
        Dim intIDArt As Integer
        If strIDArticolo <> Nothing Then
            ' This conversion runs before the Try, so a non-numeric string raises to the caller
            ' instead of returning False.
            intIDArt = Convert.ToInt32(strIDArticolo)
            stbCondizione.Append(" WHERE IDArticolo = " & "'" & intIDArt & "'")
        End If
        strSQL = " SELECT COUNT(*) FROM ARTICOLI_PROD " & stbCondizione.ToString.Substring(0)
        Using conn As New SqlConnection(DB_connessione.strConnServer)
            Dim cmd As New SqlCommand(strSQL, conn)
            ' On a query error the exception is swallowed and the function returns its default,
            ' False.
            Try
                conn.Open()
                If Convert.ToInt32(cmd.ExecuteScalar()) = 0 Then
                    SQL_VerifEsistIDArtInARTICOLI_PROD = False
                Else
                    SQL_VerifEsistIDArtInARTICOLI_PROD = True
                End If
                conn.Close()
            Catch ex As Exception
            End Try
        End Using

    End Function

    ''' <summary>
    ''' Inserts one component line linking assembled article intIDArt to component intIDartProd. All
    ''' values go through parameters, so decimal separators and quotes need no handling.
    ''' </summary>
    Public Sub SQL_RegistraInTabARTICOLI_PROD(ByVal intIDArt As Integer, ByVal intIDartProd As Integer,
                                            ByVal strCodProd As String, ByVal strDescrizioneProd As String,
                                                   ByVal valQta As Decimal, ByVal valPrezzoFornitore As Decimal,
                                                   ByVal intIDCodIva As Integer, ByVal valprovviggione As Decimal, ByVal intIDModArticolo As Integer,
                                                   ByVal intIDTipoConto As Integer,
                                                   ByVal intIDCategoriaProd As Integer,
                                                   ByVal intIDTipologia As Integer)
        Dim query As String =
            "INSERT INTO ARTICOLI_PROD (" &
                "[IDArticolo], " &
                "[IDArtProd], " &
                "[CodArticoloProd], " &
                "[DescrizioneProd], " &
                "[Quantità], " &
                "[PrezzoFornitore], " &
                "[IDCodiceIva], " &
                "[Provvigione], " &
                "[IDMovArticoli], " &
                "[IDTipoConto], " &
                "[IDCategoriaProd], " &
                "[IDTipologia]" &
            ") " &
            "VALUES (" &
                "@IDArticolo, " &
                "@IDArtProd, " &
                "@CodArticoloProd, " &
                "@DescrizioneProd, " &
                "@Quantità, " &
                "@PrezzoFornitore, " &
                "@IDCodiceIva, " &
                "@Provvigione, " &
                "@IDMovArticoli, " &
                "@IDTipoConto, " &
                "@IDCategoriaProd, " &
                "@IDTipologia" &
            ") "

        Using conn As New SqlConnection(DB_connessione.strConnServer)
            Dim cmd As New SqlCommand(query, conn)
            cmd.Parameters.AddWithValue("@IDArticolo", intIDArt)
            cmd.Parameters.AddWithValue("@IDArtProd", intIDartProd)
            cmd.Parameters.AddWithValue("@CodArticoloProd", strCodProd)
            cmd.Parameters.AddWithValue("@DescrizioneProd", strDescrizioneProd)
            cmd.Parameters.AddWithValue("@Quantità", valQta)
            cmd.Parameters.AddWithValue("@PrezzoFornitore", valPrezzoFornitore)
            cmd.Parameters.AddWithValue("@IDCodiceIva", intIDCodIva)
            cmd.Parameters.AddWithValue("@Provvigione", valprovviggione)
            cmd.Parameters.AddWithValue("@IDMovArticoli", intIDModArticolo)
            cmd.Parameters.AddWithValue("@IDTipoConto", intIDTipoConto)
            cmd.Parameters.AddWithValue("@IDCategoriaProd", intIDCategoriaProd)
            cmd.Parameters.AddWithValue("@IDTipologia", intIDTipologia)
            conn.Open()
            Dim rowsAffected As Integer = cmd.ExecuteNonQuery()
            ' The affected-row count is written only to the console, and the caller gets nothing
            ' back.
            Console.WriteLine("RowsAffected: {0}", rowsAffected)
            conn.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Builds a production sheet for producing intQtaDaProdurre units. QtaRichiesta is the
    ''' component quantity times that count, and QtaDaOrdinare is QtaRichiesta minus the stock on
    ''' hand. strCondizione and strOrdinaPer are appended exactly as in SQL_DSTabARTICOLI_PROD.
    ''' </summary>
    Public Function SQL_DistintaProduzione(ByVal strCondizione As String, ByVal strOrdinaPer As String, ByVal intQtaDaProdurre As Integer) As DataSet
        Dim strSQL As String
        Dim stbCondizione As New StringBuilder
        Dim strValQtaDaProd As String = Convert.ToString(intQtaDaProdurre)
        strValQtaDaProd = strValQtaDaProd.ToString.Replace(",", ".")

        If strCondizione <> Nothing Then
            stbCondizione.Append(strCondizione)
        End If
        If strOrdinaPer <> Nothing Then
            stbCondizione.Append(" ORDER BY " & strOrdinaPer)
        End If
        ' For example, Quantità 2 with 10 units to produce and QtàDisponibile 15 gives
        ' QtaRichiesta 20 and QtaDaOrdinare 5. With 25 in stock, QtaDaOrdinare would be -5,
        ' meaning a surplus. When the component has no ARTICOLI row, QtàDisponibile and
        ' QtaDaOrdinare are NULL.
        strSQL = "SELECT ARTICOLI_PROD.ID,ARTICOLI_PROD.IDArticolo, ARTICOLI_PROD.IDArtProd, ARTICOLI_PROD.CodArticoloProd, " &
                 "ARTICOLI_PROD.DescrizioneProd, " &
                 "ARTICOLI_PROD.Quantità * " & strValQtaDaProd & " AS QtaRichiesta, " &
                 "ARTICOLI_PROD.PrezzoFornitore, " &
                 "ARTICOLI.QtàDisponibile, " &
                 "ARTICOLI_PROD.Quantità * " & strValQtaDaProd & " - ARTICOLI.QtàDisponibile AS QtaDaOrdinare " &
                 "FROM ARTICOLI_PROD LEFT OUTER JOIN " &
                 "ARTICOLI ON ARTICOLI_PROD.IDArtProd = ARTICOLI.IDArticolo " & stbCondizione.ToString.Substring(0)
        ' The DataSet is returned under the table name ARTICOLI_PROD, and the connection is
        ' disposed when the Using block exits.
        Using conn As New SqlConnection(DB_connessione.strConnServer)
        Dim da As New SqlDataAdapter(strSQL, conn)
        Dim ds As New DataSet

        conn.Open()
        da.Fill(ds, "ARTICOLI_PROD")
        Return ds
        End Using
    End Function

End Module
