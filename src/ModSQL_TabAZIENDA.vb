Imports System.Data
Imports System.Data.SqlClient
Imports System.Text


''' <summary>
''' Reads and writes the AZIENDA table, plus one delete on TAB_PARAMETRI, and each method opens and
''' closes its own SqlConnection, so no connection or command is shared between calls. Lookups
''' return a scalar (name, row count, lowest or highest IDAzienda) or a DataSet whose table is named
''' AZIENDA. Inserts and updates bind every column through named parameters. DSAziendaCorrente and
''' SQL_UPDATE_AZIENDA take the company ID from intIDAziendaCorrente instead of an argument, so that
''' value must identify the intended row before either is called. The ID lookups return a default
''' for an empty table, and errors reach the caller.
''' </summary>
Module ModSQL_TabAZIENDA

    ' *************************************************************
    '                   S Q L   -    S C A L A R
    ' *************************************************************
    Public Function SQL_NOmeAziendaCorrente(intIDAzienda As Integer) As String
        ' varTempValue is assigned only inside the Try, and if opening the connection or running
        ' the query throws, the exception is passed on to the caller.
        Dim varTempValue As String
        Dim strSQL_Codice As String
        ' The query is parameterised on @IDAzienda, so the ID is sent as an integer value and is
        ' never spliced into the SQL text.
        strSQL_Codice = "SELECT Denominazione FROM AZIENDA WHERE IDAzienda = @IDAzienda"
        '
        Dim myConnection_Script As SqlConnection = New SqlConnection(strConnServer())
        Dim myCommand_Script As SqlCommand = New SqlCommand(strSQL_Codice, myConnection_Script)
        myCommand_Script.Parameters.AddWithValue("@IDAzienda", intIDAzienda)
        '
        Try
            myConnection_Script.Open()
            ' ExecuteScalar yields Nothing when no AZIENDA row has the given ID, and that case
            ' maps to an empty string, so an unknown ID such as 999 still returns a String.
            If myCommand_Script.ExecuteScalar() = Nothing Then
                varTempValue = ""
            Else
                ' The query runs a second time here to fetch the value, and the Object result is
                ' assigned to a String by implicit conversion.
                varTempValue = myCommand_Script.ExecuteScalar()
            End If
            myConnection_Script.Close()
        Catch ex As Exception
            Throw
        Finally
            myConnection_Script.Dispose()
        End Try
        '
        Return varTempValue
    End Function


    '
    ' *  SQL_VerifIcaMultiaziendaPerAziendaCorrente		*************************************************************
    Public Function SQL_VerifIcaMultiaziendaPerAziendaCorrente() As Boolean
        ' The flag is read from the TAB_PARAMETRI row of intIDAziendaCorrente; no row or a NULL
        ' flag gives False.
        Using cn As New SqlConnection(strConnServer()), cmd As New SqlCommand("SELECT AttivaMultiAzienda FROM TAB_PARAMETRI WHERE IDAzienda = @IDAzienda", cn)
            cmd.Parameters.AddWithValue("@IDAzienda", intIDAziendaCorrente)
            cn.Open()
            Dim valore As Object = cmd.ExecuteScalar()
            Return valore IsNot Nothing AndAlso valore IsNot DBNull.Value AndAlso CBool(valore)
        End Using
    End Function


    '
    ' *  SQL_Elimina_InTabAZIENDA	*************************************************************
    Public Sub SQL_Elimina_InTabAZIENDA(intID As Integer)
        'azzera variabili
        Dim strSQL_Codice As String
        'apre connessione
        Dim myConnection_Script As SqlConnection = New SqlConnection(_connectStringAMDatabase())
        ' This connection uses _connectStringAMDatabase instead of strConnServer, unlike the rest
        ' of this module. Errors are not caught, so connection or SQL errors propagate to the
        ' caller.
        Try
        myConnection_Script.Open()
        '
        strSQL_Codice = "DELETE FROM AZIENDA  WHERE IDAzienda = @IDAzienda"
        'init
        Dim myCommand_Script As SqlCommand = New SqlCommand(strSQL_Codice, myConnection_Script)
        myCommand_Script.Parameters.AddWithValue("@IDAzienda", intID)
        ' An ID with no matching row deletes nothing and raises no error, because the affected-row
        ' count from ExecuteNonQuery is discarded.
        myCommand_Script.ExecuteNonQuery()
        myConnection_Script.Close()
        Finally
            myConnection_Script.Dispose()
        End Try
    End Sub


    '
    ' *  SQL_Elimina_InTAB_PARAMETRI	*************************************************************
    Public Sub SQL_Elimina_InTAB_PARAMETRI(intID As Integer)
        'azzera variabili
        Dim strSQL_Codice As String
        'apre connessione
        Dim myConnection_Script As SqlConnection = New SqlConnection(strConnServer())
        Try
        myConnection_Script.Open()
        '
        strSQL_Codice = "DELETE FROM TAB_PARAMETRI  WHERE IDAzienda = @IDAzienda"
        'init
        Dim myCommand_Script As SqlCommand = New SqlCommand(strSQL_Codice, myConnection_Script)
        ' Every TAB_PARAMETRI row with this IDAzienda is removed, not just one. Nothing here ties
        ' this delete to the AZIENDA delete, so each must be called on its own.
        myCommand_Script.Parameters.AddWithValue("@IDAzienda", intID)
        myCommand_Script.ExecuteNonQuery()
        myConnection_Script.Close()
        Finally
            myConnection_Script.Dispose()
        End Try
    End Sub


    '
    '  SQL_ContaNumRecord_AZIENDA   **************************************************************
    Public Function SQL_ContaNumRecord_AZIENDA() As Integer
        ' COUNT(*) always returns exactly one row, so an empty table gives 0 and Convert.ToInt32
        ' always has a value to convert.
        Dim sqlQuery As String = " SELECT COUNT(*) FROM AZIENDA"
        ' The Using block disposes the connection even if Open or ExecuteScalar throws, and the
        ' exception still reaches the caller.
        Using conn As New SqlConnection(strConnServer)
            Dim command As SqlCommand = New SqlCommand(sqlQuery, conn)
            conn.Open()
            Dim count As Integer = Convert.ToInt32(command.ExecuteScalar())
            conn.Close()
            Return count
        End Using
    End Function


    '
    ' *************************************************************
    '       D A T A S E T   - RESTIT. LA AZIENDA CORRENTE 
    '         NellA TAB AZIENDA MASTER
    ' *************************************************************
    '
    Public Function DSAziendaCorrente() As DataSet


        Dim cnDB As SqlConnection
        Dim daDati As SqlDataAdapter
        Dim dsDati As DataSet
        Dim strSQL As String
        Dim sb As StringBuilder = New StringBuilder()
        '
        strSQL = "SELECT * FROM AZIENDA" & " WHERE IDAzienda = @IDAzienda" & " ORDER BY IDAzienda"

        cnDB = New SqlConnection(strConnServer)
        daDati = New SqlDataAdapter(strSQL, cnDB)
        ' The ID comes from intIDAziendaCorrente, not from an argument, so it must be set to the
        ' current company before this is called. An ID with no row yields a DataSet whose AZIENDA
        ' table has no rows.
        daDati.SelectCommand.Parameters.AddWithValue("@IDAzienda", intIDAziendaCorrente)
        dsDati = New DataSet
        Try
        cnDB.Open()
        ' Fill stores the rows under the table name AZIENDA, so they are reachable as
        ' dsDati.Tables("AZIENDA").
        daDati.Fill(dsDati, "AZIENDA")
        cnDB.Close()
        Finally
            cnDB.Dispose()
        End Try
        Return dsDati

    End Function

    '
    ' *************************************************************
    '       D A T A S E T   - RESTIT. TUTTE LE AZIENDE 
    '         NellA TAB AZIENDE
    ' *************************************************************
    '
    Public Function DSAziende() As DataSet

        Dim strSQL As String
        Dim sb As StringBuilder = New StringBuilder()
        '
        strSQL = "SELECT * FROM AZIENDA " & sb.ToString.Substring(0)

        Dim cnDB = New SqlConnection(strConnServer)
        Dim daDati = New SqlDataAdapter(strSQL, cnDB)
        Dim dsDati = New DataSet
        Try
        cnDB.Open()
        ' The DataTable is named AZIENDA, the same name DSAziendaCorrente uses, so code reading
        ' either DataSet can use one table name.
        daDati.Fill(dsDati, "AZIENDA")
        cnDB.Close()
        Finally
            cnDB.Dispose()
        End Try
        Return dsDati

    End Function
    '
    ' *************************************************************
    '           S Q L - S C A L A R (S) 
    ' *************************************************************
    '
    Public Function SQL_UltimoIDAziendaRegistrato() As Integer
        Dim strSQL_Codice As String
        Dim sb As StringBuilder = New StringBuilder()
        ' MAX over an empty table returns NULL, which is mapped to the Integer default 0. With
        ' IDs 3, 7 and 12 the result is 12; with no rows it is 0.
        strSQL_Codice = "SELECT MAX(IDAzienda) AS UltimoID FROM AZIENDA "
        Using conn = New SqlConnection(strConnServer)
            Dim Cmd = New SqlCommand(strSQL_Codice, conn)
            Try
                conn.Open()
                Dim result = Cmd.ExecuteScalar()
                If IsDBNull(result) Then Return 0
                Return Convert.ToInt32(result)
            Catch ex As Exception
                ' Errors are written to the console and then passed on, so the caller can tell an
                ' empty table from a failed connection.
                Console.WriteLine(ex.Message)
                Throw
            End Try
        End Using
    End Function
    ' *************************************************************
    '           S Q L - S C A L A R (S) 
    ' *************************************************************
    '
    Public Function SQL_PrimoIDAziendaRegistrato() As Integer
        Dim strSQL_Codice As String
        Dim sb As StringBuilder = New StringBuilder()
        ' This follows the same scheme as SQL_UltimoIDAziendaRegistrato but uses MIN, so IDs 3, 7
        ' and 12 give 3. The alias UltimoID is never read, because ExecuteScalar takes the first
        ' column by position.
        strSQL_Codice = "SELECT MIN(IDAzienda) AS UltimoID FROM AZIENDA "
        Using conn = New SqlConnection(strConnServer)
            Dim Cmd = New SqlCommand(strSQL_Codice, conn)
            Try
                conn.Open()
                ' An empty table, where MIN gives NULL, gives 0. Any database error is passed on to
                ' the caller.
                Dim result = Cmd.ExecuteScalar()
                If IsDBNull(result) Then Return 0
                Return Convert.ToInt32(result)
            Catch ex As Exception
                Throw
            End Try
        End Using
    End Function

    ' *************************************************************
    '           S Q L  I N S E R T     dinamici
    '               multi ambiente
    ' *************************************************************
    Public Sub SQL_INSERT_AZIENDA(strDenominazione As String, strTelefono1 As String, strTelefono2 As String, strFax As String, strEmail As String, strSitoWeb As String,
                strIndirizzo As String, strCittà As String, strProvincia As String, strCap As String,
                strIndirizzoSO As String, strCittàSO As String, strProvinciaSO As String, strCapSO As String, strTelefono1SO As String, strFaxSO As String,
                strIndirizzo_Sede2 As String, strCittà_Sede2 As String, strProvincia_Sede2 As String, strCap_Sede2 As String, strTelefono_Sede2 As String, strFax_Sede2 As String,
                strPartitaIVA As String, strCodiceFiscale As String, strNumCCIAA As String, strSettore As String, strAmministratore As String,
                intIDBancaPredef As Integer, strNomeBanca As String, strCodIBAN As String, strCodCIN As String, strCodABI As String, strCodCAB As String, strNumeroCC As String,
                strCodBIC As String, strHomebanking As String, strPathFileLogo As String, biIvaPerCassa As Boolean, strNazione As String, strCodStato As String, strCapitaleSociale As String)

        ' The column list and the VALUES list are in the same order, with 41 entries each.
        ' IDAzienda and PECAziendale are not among them, so this statement does not set them. A
        ' PEC address can only be written later through SQL_UPDATE_AZIENDA.
        Dim strSQL_Codice As String = "INSERT INTO AZIENDA ([Denominazione],[Telefono1],[Telefono2],[Fax],[Email],[SitoWeb],[Indirizzo],[Città],[Provincia],[Cap], [Nazione], [CodStato], [IndirizzoSO],[CittàSO],[ProvinciaSO],[CapSO] ,[Telefono1SO],[FaxSO],[Indirizzo_Sede2],[Città_Sede2],[Provincia_Sede2],[Cap_Sede2],[Telefono_Sede2],[Fax_Sede2],[PartitaIVA],[CodiceFiscale] ,[NumCCIAA],[Settore],[Amministratore] ,[IDBancaPredef],[NomeBanca],[CodIBAN],[CodCIN],[CodABI],[CodCAB],[NumeroCC],[CodBIC],[Homebanking],[PathFileLogo],[IvaPerCassa], [CapitaleSociale]) VALUES (@Denominazione, @Telefono1, @Telefono2, @Fax, @Email, @SitoWeb, @Indirizzo, @Città, @Provincia, @Cap, @Nazione, @CodStato,  @IndirizzoSO, @CittàSO, @ProvinciaSO, @CapSO ,@Telefono1SO, @FaxSO, @Indirizzo_Sede2, @Città_Sede2, @Provincia_Sede2, @Cap_Sede2, @Telefono_Sede2, @Fax_Sede2, @PartitaIVA, @CodiceFiscale ,@NumCCIAA, @Settore, @Amministratore, @IDBancaPredef, @NomeBanca, @CodIBAN, @CodCIN, @CodABI, @CodCAB, @NumeroCC, @CodBIC, @Homebanking, @PathFileLogo, @IvaPerCassa, @CapitaleSociale)"
        '
        Using myConnection_Script As SqlConnection = New SqlConnection(strConnServer)
            Dim myCommand_Script As SqlCommand = New SqlCommand(strSQL_Codice, myConnection_Script)
            '
            myCommand_Script.Parameters.AddWithValue("@Denominazione", strDenominazione)
            ' Parameters are matched by name, so the order of these AddWithValue calls need not
            ' follow the column order. Each type is inferred from the .NET value: strings become
            ' nvarchar, intIDBancaPredef an int and biIvaPerCassa a bit. A string argument that is
            ' Nothing leaves its parameter without a value and SqlClient rejects the command, so
            ' blank fields must be passed as empty strings.
            myCommand_Script.Parameters.AddWithValue("@Telefono1", strTelefono1)
            myCommand_Script.Parameters.AddWithValue("@Telefono2", strTelefono2)
            myCommand_Script.Parameters.AddWithValue("@Fax", strFax)
            myCommand_Script.Parameters.AddWithValue("@Email", strEmail)
            myCommand_Script.Parameters.AddWithValue("@SitoWeb", strSitoWeb)
            myCommand_Script.Parameters.AddWithValue("@Indirizzo", strIndirizzo)
            myCommand_Script.Parameters.AddWithValue("@Città", strCittà)
            myCommand_Script.Parameters.AddWithValue("@Provincia", strProvincia)
            myCommand_Script.Parameters.AddWithValue("@Cap", strCap)
            myCommand_Script.Parameters.AddWithValue("@Nazione", strNazione)
            myCommand_Script.Parameters.AddWithValue("@CodStato", strCodStato)
            myCommand_Script.Parameters.AddWithValue("@IndirizzoSO", strIndirizzoSO)
            myCommand_Script.Parameters.AddWithValue("@CittàSO", strCittàSO)
            myCommand_Script.Parameters.AddWithValue("@ProvinciaSO", strProvinciaSO)
            myCommand_Script.Parameters.AddWithValue("@CapSO", strCapSO)
            myCommand_Script.Parameters.AddWithValue("@Telefono1SO", strTelefono1SO)
            myCommand_Script.Parameters.AddWithValue("@FaxSO", strFaxSO)
            myCommand_Script.Parameters.AddWithValue("@Indirizzo_Sede2", strIndirizzo_Sede2)
            myCommand_Script.Parameters.AddWithValue("@Città_Sede2", strCittà_Sede2)
            myCommand_Script.Parameters.AddWithValue("@Provincia_Sede2", strProvincia_Sede2)
            myCommand_Script.Parameters.AddWithValue("@Cap_Sede2", strCap_Sede2)
            myCommand_Script.Parameters.AddWithValue("@Telefono_Sede2", strTelefono_Sede2)
            myCommand_Script.Parameters.AddWithValue("@Fax_Sede2", strFax_Sede2)
            myCommand_Script.Parameters.AddWithValue("@PartitaIVA", strPartitaIVA)
            myCommand_Script.Parameters.AddWithValue("@CodiceFiscale", strCodiceFiscale)
            myCommand_Script.Parameters.AddWithValue("@NumCCIAA", strNumCCIAA)
            myCommand_Script.Parameters.AddWithValue("@Settore", strSettore)
            myCommand_Script.Parameters.AddWithValue("@Amministratore", strAmministratore)
            myCommand_Script.Parameters.AddWithValue("@IDBancaPredef", intIDBancaPredef)
            myCommand_Script.Parameters.AddWithValue("@NomeBanca", strNomeBanca)
            myCommand_Script.Parameters.AddWithValue("@CodIBAN", strCodIBAN)
            myCommand_Script.Parameters.AddWithValue("@CodCIN", strCodCIN)
            myCommand_Script.Parameters.AddWithValue("@CodABI", strCodABI)
            myCommand_Script.Parameters.AddWithValue("@CodCAB", strCodCAB)
            myCommand_Script.Parameters.AddWithValue("@NumeroCC", strNumeroCC)
            myCommand_Script.Parameters.AddWithValue("@CodBIC", strCodBIC)
            myCommand_Script.Parameters.AddWithValue("@Homebanking", strHomebanking)
            myCommand_Script.Parameters.AddWithValue("@PathFileLogo", strPathFileLogo)
            myCommand_Script.Parameters.AddWithValue("@IvaPerCassa", biIvaPerCassa)
            myCommand_Script.Parameters.AddWithValue("@CapitaleSociale", strCapitaleSociale)
            ' The connection opens only after all 41 parameters are bound, so it stays open just
            ' for the one statement.
            myConnection_Script.Open()
            ' A successful insert reports one affected row. There is no Catch, so a failed insert
            ' throws to the caller and the count is never printed.
            Dim count As Integer = myCommand_Script.ExecuteNonQuery()
            Console.WriteLine("RowsAffected: {0}", count)
        End Using
    End Sub

    '
    '	UPDATE_SQL		*************************************************************
    Public Sub SQL_UPDATE_AZIENDA(strDenominazione As String, strTelefono1 As String, strTelefono2 As String, strFax As String, strEmail As String, strSitoWeb As String,
            strIndirizzo As String, strCittà As String, strProvincia As String, strCap As String,
            strIndirizzoSO As String, strCittàSO As String, strProvinciaSO As String, strCapSO As String, strTelefono1SO As String, strFaxSO As String,
            strIndirizzo_Sede2 As String, strCittà_Sede2 As String, strProvincia_Sede2 As String, strCap_Sede2 As String, strTelefono_Sede2 As String, strFax_Sede2 As String,
            strPartitaIVA As String, strCodiceFiscale As String, strNumCCIAA As String, strSettore As String, strAmministratore As String,
            intIDBancaPredef As Integer, strNomeBanca As String, strCodIBAN As String, strCodCIN As String, strCodABI As String, strCodCAB As String, strNumeroCC As String,
            strCodBIC As String, strHomebanking As String, strPathFileLogo As String, biIvaPerCassa As Boolean, strNazione As String, strCodStato As String, strCapitaleSociale As String, strPECAziendale As String)


        ' Every listed column is overwritten, so callers must pass the current value of any field
        ' they do not mean to change. PECAziendale is set here, although the insert leaves it out,
        ' which makes 42 parameters including the WHERE key.
        Dim SQL As String = "UPDATE AZIENDA " & _
                    "SET [Denominazione] = @Denominazione " & _
                    ",[Telefono1] = @Telefono1 " & _
                    ",[Telefono2] = @Telefono2 " & _
                    ",[Fax] = @Fax " & _
                    ",[Email] = @Email " & _
                    ",[SitoWeb] = @SitoWeb " & _
                    ",[Indirizzo] = @Indirizzo " & _
                    ",[Città] = @Città " & _
                    ",[Provincia] = @Provincia " & _
                    ",[Cap] = @Cap " & _
                    ",[Nazione] = @Nazione " & _
                    ",[CodStato] = @CodStato " & _
                    ",[IndirizzoSO] = @IndirizzoSO " & _
                    ",[CittàSO] = @CittàSO " & _
                    ",[ProvinciaSO] = @ProvinciaSO " & _
                    ",[CapSO] = @CapSO " & _
                    ",[Telefono1SO] = @Telefono1SO " & _
                    ",[FaxSO] = @FaxSO " & _
                    ",[Indirizzo_Sede2] = @Indirizzo_Sede2 " & _
                    ",[Città_Sede2] = @Città_Sede2 " & _
                    ",[Provincia_Sede2] = @Provincia_Sede2 " & _
                    ",[Cap_Sede2] = @Cap_Sede2 " & _
                    ",[Telefono_Sede2] = @Telefono_Sede2 " & _
                    ",[Fax_Sede2] = @Fax_Sede2 " & _
                    ",[PartitaIVA] = @PartitaIVA " & _
                    ",[CodiceFiscale] = @CodiceFiscale " & _
                    ",[NumCCIAA] = @NumCCIAA " & _
                    ",[Settore] = @Settore " & _
                    ",[Amministratore] = @Amministratore " & _
                    ",[CapitaleSociale] = @CapitaleSociale " & _
                    ",[IDBancaPredef] = @IDBancaPredef " & _
                    ",[NomeBanca] = @NomeBanca " & _
                    ",[CodIBAN] = @CodIBAN " & _
                    ",[CodCIN] = @CodCIN " & _
                    ",[CodABI] = @CodABI " & _
                    ",[CodCAB] = @CodCAB " & _
                    ",[NumeroCC] = @NumeroCC " & _
                    ",[CodBIC] = @CodBIC " & _
                    ",[Homebanking] =@Homebanking " & _
                    ",[PathFileLogo] = @PathFileLogo " & _
                    ",[IvaPerCassa] = @IvaPerCassa " & _
                    ",[PECAziendale] = @PECAziendale" & _
                    " WHERE IDAzienda = @IDAzienda"
        ' The Using block closes the connection even when ExecuteNonQuery throws, and the
        ' exception itself still reaches the caller.
        Using myConnection_Script As SqlConnection = New SqlConnection(strConnServer)
            Dim myCommand_Script As SqlCommand = New SqlCommand(SQL, myConnection_Script)

            myCommand_Script.Parameters.AddWithValue("@Denominazione", strDenominazione)
            myCommand_Script.Parameters.AddWithValue("@Telefono1", strTelefono1)
            myCommand_Script.Parameters.AddWithValue("@Telefono2", strTelefono2)
            myCommand_Script.Parameters.AddWithValue("@Fax", strFax)
            myCommand_Script.Parameters.AddWithValue("@Email", strEmail)
            myCommand_Script.Parameters.AddWithValue("@SitoWeb", strSitoWeb)
            myCommand_Script.Parameters.AddWithValue("@Indirizzo", strIndirizzo)
            myCommand_Script.Parameters.AddWithValue("@Città", strCittà)
            myCommand_Script.Parameters.AddWithValue("@Provincia", strProvincia)
            myCommand_Script.Parameters.AddWithValue("@Cap", strCap)
            myCommand_Script.Parameters.AddWithValue("@Nazione", strNazione)
            myCommand_Script.Parameters.AddWithValue("@CodStato", strCodStato)
            myCommand_Script.Parameters.AddWithValue("@IndirizzoSO", strIndirizzoSO)
            myCommand_Script.Parameters.AddWithValue("@CittàSO", strCittàSO)
            myCommand_Script.Parameters.AddWithValue("@ProvinciaSO", strProvinciaSO)
            myCommand_Script.Parameters.AddWithValue("@CapSO", strCapSO)
            myCommand_Script.Parameters.AddWithValue("@Telefono1SO", strTelefono1SO)
            myCommand_Script.Parameters.AddWithValue("@FaxSO", strFaxSO)
            myCommand_Script.Parameters.AddWithValue("@Indirizzo_Sede2", strIndirizzo_Sede2)
            myCommand_Script.Parameters.AddWithValue("@Città_Sede2", strCittà_Sede2)
            myCommand_Script.Parameters.AddWithValue("@Provincia_Sede2", strProvincia_Sede2)
            myCommand_Script.Parameters.AddWithValue("@Cap_Sede2", strCap_Sede2)
            myCommand_Script.Parameters.AddWithValue("@Telefono_Sede2", strTelefono_Sede2)
            myCommand_Script.Parameters.AddWithValue("@Fax_Sede2", strFax_Sede2)
            myCommand_Script.Parameters.AddWithValue("@PartitaIVA", strPartitaIVA)
            myCommand_Script.Parameters.AddWithValue("@CodiceFiscale", strCodiceFiscale)
            myCommand_Script.Parameters.AddWithValue("@NumCCIAA", strNumCCIAA)
            myCommand_Script.Parameters.AddWithValue("@Settore", strSettore)
            myCommand_Script.Parameters.AddWithValue("@Amministratore", strAmministratore)
            myCommand_Script.Parameters.AddWithValue("@IDBancaPredef", intIDBancaPredef)
            myCommand_Script.Parameters.AddWithValue("@NomeBanca", strNomeBanca)
            myCommand_Script.Parameters.AddWithValue("@CodIBAN", strCodIBAN)
            myCommand_Script.Parameters.AddWithValue("@CodCIN", strCodCIN)
            myCommand_Script.Parameters.AddWithValue("@CodABI", strCodABI)
            myCommand_Script.Parameters.AddWithValue("@CodCAB", strCodCAB)
            myCommand_Script.Parameters.AddWithValue("@NumeroCC", strNumeroCC)
            myCommand_Script.Parameters.AddWithValue("@CodBIC", strCodBIC)
            myCommand_Script.Parameters.AddWithValue("@Homebanking", strHomebanking)
            myCommand_Script.Parameters.AddWithValue("@PathFileLogo", strPathFileLogo)
            myCommand_Script.Parameters.AddWithValue("@IvaPerCassa", biIvaPerCassa)
            myCommand_Script.Parameters.AddWithValue("@CapitaleSociale", strCapitaleSociale)
            myCommand_Script.Parameters.AddWithValue("@PECAziendale", strPECAziendale)
            ' The row to update is chosen by intIDAziendaCorrente, not by an argument, so it must
            ' already hold the target company's ID.
            myCommand_Script.Parameters.AddWithValue("@IDAzienda", intIDAziendaCorrente)
            myConnection_Script.Open()
            ' A count of 0 means no AZIENDA row had that ID. The count is only printed, not
            ' returned or raised, so the caller cannot tell that case from a successful update.
            Dim count As Integer = myCommand_Script.ExecuteNonQuery()
            Console.WriteLine("RowsAffected: {0}", count)
        End Using
    End Sub


End Module
