' Reads, counts, inserts, updates and deletes payment rows in the TabPagamenti table through SQL
' Server ADO.NET, and inserts or updates rows of TabPagamentiPrimaRegistrazione keyed by document
' id. Every method opens its own SqlConnection from DB_connessione.strConnServer, runs its own
' statement and disposes the connection, so no connection or transaction is shared between calls.
' Database errors are caught inside each method and shown in a MessageBox instead of being
' rethrown, so callers see Nothing, zero or simply no change. The read, count and delete helpers
' append raw SQL fragments from the caller to fixed text. The insert and update helpers pass
' values as named parameters and route date values through Mod_SqlDataHelper.DbDateValue, and the
' company id from intIDAziendaCorrente is written on insert and bounds the delete.
Imports System.Data.SqlClient
Imports System.Data.Common
Imports System.Text
Module ModSQL_TabPagamenti

    ''' <summary>
    ''' Returns a DataSet with one table named "TabPagamenti", or Nothing after showing the error.
    ''' strCondizAND is pasted right after the fixed "WHERE IDPagamento &gt; 0 ", so it must begin
    ''' with AND. For example, " AND Saldato = 0" with strOrdinaPer "DataScadenzaRata" gives "...
    ''' WHERE IDPagamento &gt; 0  AND Saldato = 0 ORDER BY DataScadenzaRata".
    ''' </summary>
    Public Function SQL_DSTabPagamenti(ByVal strCondizAND As String, ByVal strOrdinaPer As String) As DataSet

        ' Declared outside the Try so the Catch block can show the exact SQL text that failed.
        Dim strSQL As String = ""

        Try
            Dim strSQLWhere As New StringBuilder()

            ' With String operands, VB treats Nothing as an empty string here, so both Nothing and
            ' "" skip the append and leave the base filter alone.
            If strCondizAND <> Nothing Then
                strSQLWhere.Append(strCondizAND)
            End If

            If strOrdinaPer <> Nothing Then
                ' The ORDER BY comes after any caller condition, so the condition fragment must
                ' not carry its own ORDER BY or GROUP BY.
                strSQLWhere.Append(" ORDER BY " & strOrdinaPer)
            End If

            ' The caller's fragment is joined with no separator of its own, so the fragment
            ' supplies its own spacing and its column names must exist in TabPagamenti.
            strSQL = "SELECT * " &
                     "FROM TabPagamenti " &
                     "WHERE IDPagamento > 0 " & strSQLWhere.ToString.Substring(0)

            ' Both Using blocks dispose the adapter and the connection even though the method
            ' returns from inside them.
            Using cn As SqlConnection = New SqlConnection(DB_connessione.strConnServer)
                Using da As SqlDataAdapter = New SqlDataAdapter(strSQL, cn)

                    Dim ds As DataSet = New DataSet()

                    cn.Open()
                    ' Callers reach the rows through ds.Tables("TabPagamenti"), the name given
                    ' here.
                    da.Fill(ds, "TabPagamenti")
                    Return ds
                End Using
            End Using

        Catch ex As Exception
            MessageBox.Show("Errore in SQL_DSTabPagamenti." & vbCrLf & ex.Message & vbCrLf & vbCrLf & "SQL:" & vbCrLf & strSQL, "Pagamenti", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Counts TabPagamenti rows. strCondizWhere follows "FROM TabPagamenti " directly, so it must
    ''' include its own WHERE keyword, or be empty to count every row. After an error the message is
    ''' shown and Exit Function returns the Integer default 0, the same value as an empty match.
    ''' </summary>
    Public Function SQL_ContaRecord_TabPagamenti(ByVal strCondizWhere As String) As Integer
        Try
            Dim intNumRec As Integer = 0
            Dim sqlSelect As New StringBuilder
            Dim strSQLSelect As String

            ' Unlike SQL_DSTabPagamenti, no IDPagamento > 0 filter is applied, so the count covers
            ' whatever the caller's WHERE selects.
            strSQLSelect = " SELECT COUNT(*) " & _
                               "FROM TabPagamenti " & strCondizWhere

            Using cn As SqlConnection = New SqlConnection(DB_connessione.strConnServer)
                Dim cm As SqlCommand = New SqlCommand(strSQLSelect, cn)
                cn.Open()

                ' COUNT(*) yields one row even when nothing matches, so a filter with no matches
                ' ends up as 0.
                If cm.ExecuteScalar = Nothing Then
                    intNumRec = 0
                Else
                    intNumRec = cm.ExecuteScalar
                End If
                cn.Close()

                Return intNumRec

            End Using

        Catch ex As Exception
            MessageBox.Show("Errore in SQL_ContaRecord_TabPagamenti." & vbCrLf & ex.Message, "Pagamenti", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End Try

    End Function

    ''' <summary>
    ''' Overwrites the mode id, description, due date and amount on every
    ''' TabPagamentiPrimaRegistrazione row whose IDDocumento equals intIDDoc. Several rows for one
    ''' document all receive the same values. When no row matches, nothing changes and only the
    ''' console shows 0.
    ''' </summary>
    Public Sub SQL_MOdificaPagamentiStampaPrimaRegistrazione(ByVal intIDModPagamento As Integer, ByVal intIDDoc As Integer, strMOdalitàPagamento As String, strDataRata As Object, valImportoRata As Decimal)

        Dim strSQL As String = "UPDATE TabPagamentiPrimaRegistrazione SET " &
                               "[IDModPagamento] = @IDModPagamento " &
                                ",[ModalitàPagamento] = @ModalitàPagamento " &
                                ",[DataScadenzaRata] = @DataScadenzaRata " &
                                ",[ImportoRata] = @ImportoRata " &
                                "WHERE IDDocumento = @IDDocumento"

        Using cn As SqlConnection = New SqlConnection(DB_connessione.strConnServer)
            Using cm As SqlCommand = New SqlCommand(strSQL, cn)
                cm.Parameters.AddWithValue("@IDModPagamento", intIDModPagamento)
                ' A Nothing description is stored as an empty string rather than a database null.
                cm.Parameters.AddWithValue("@ModalitàPagamento", If(strMOdalitàPagamento Is Nothing, "", strMOdalitàPagamento))
                ' strDataRata is typed Object, so the caller may pass whatever
                ' Mod_SqlDataHelper.DbDateValue accepts; the conversion to a parameter value is
                ' left entirely to that helper.
                cm.Parameters.AddWithValue("@DataScadenzaRata", Mod_SqlDataHelper.DbDateValue(strDataRata))
                cm.Parameters.AddWithValue("@ImportoRata", valImportoRata)
                cm.Parameters.AddWithValue("@IDDocumento", intIDDoc)

                ' Only opening and executing are guarded. An exception raised while building the
                ' parameters above, including one from DbDateValue, reaches the caller.
                Try
                    cn.Open()
                    Dim rowsAffected As Integer = cm.ExecuteNonQuery()
                    ' The affected-row count goes only to the console; the caller gets no result
                    ' to tell success from no match.
                    Console.WriteLine("RowsAffected: {0}", rowsAffected)

                Catch ex As Exception
                    MessageBox.Show("Errore in SQL_MOdificaPagamentiStampaPrimaRegistrazione." & vbCrLf & ex.Message, "Pagamenti", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End Using
        End Using

    End Sub

    ''' <summary>
    ''' Adds a new TabPagamentiPrimaRegistrazione row with the same fields that
    ''' SQL_MOdificaPagamentiStampaPrimaRegistrazione overwrites. Nothing here checks for an
    ''' existing row with the same IDDocumento, so repeated calls add further rows unless the table
    ''' itself refuses them.
    ''' </summary>
    Public Sub SQL_RegistraPagamentiStampaPrimaRegistrazione(ByVal intIDModPagamento As Integer, ByVal intIDDoc As Integer, strMOdalitàPagamento As String, strDataRata As Object, valImportoRata As Decimal)

        Dim strSQL As String = "INSERT INTO TabPagamentiPrimaRegistrazione (" &
                               "[IDDocumento], " &
                               "[IDModPagamento], " &
                               "[ModalitàPagamento], " &
                               "[DataScadenzaRata], " &
                               "[ImportoRata]) " &
                               "VALUES (" &
                               "@IDDocumento, " &
                               "@IDModPagamento, " &
                               "@ModalitàPagamento, " &
                               "@DataScadenzaRata, " &
                               "@ImportoRata) "

        Using cn As SqlConnection = New SqlConnection(DB_connessione.strConnServer)
            Using cm As SqlCommand = New SqlCommand(strSQL, cn)
                cm.Parameters.AddWithValue("@IDDocumento", intIDDoc)
                cm.Parameters.AddWithValue("@IDModPagamento", intIDModPagamento)
                cm.Parameters.AddWithValue("@ModalitàPagamento", If(strMOdalitàPagamento Is Nothing, "", strMOdalitàPagamento))
                cm.Parameters.AddWithValue("@DataScadenzaRata", Mod_SqlDataHelper.DbDateValue(strDataRata))
                cm.Parameters.AddWithValue("@ImportoRata", valImportoRata)

                Try
                    cn.Open()
                    Dim rowsAffected As Integer = cm.ExecuteNonQuery()
                    Console.WriteLine("RowsAffected: {0}", rowsAffected)

                Catch ex As Exception
                    MessageBox.Show("Errore in SQL_RegistraPagamentiStampaPrimaRegistrazione." & vbCrLf & ex.Message, "Pagamenti", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End Using
        End Using

    End Sub

    ''' <summary>
    ''' Inserts one instalment row into TabPagamenti. Every column comes from a parameter except
    ''' IDAzienda, taken from the current company, and TipoOperazione, fixed to "INS".
    ''' ImportoResiduo and ImportoSaldato are stored exactly as passed and are not derived from the
    ''' Saldato flag, unlike SQL_AggiornaPagato.
    ''' </summary>
    Public Sub SQL_RegistraPagamenti(ByVal intIDModPagamento As Integer, ByVal strDescrPagamento As String,
                                     ByVal strDataRata As Object, ByVal valImportoRata As Decimal,
                                     ByVal bitImpRataSaldato As Boolean, ByVal bitImpEntrata As Boolean,
                                     ByVal bitImpUscita As Boolean, ByVal intIDTipoDoc As Integer, ByVal strDescrDoc As String,
                                     ByVal intIDDoc As Integer, ByVal strNumeroDocumento As String,
                                     ByVal strDataFattura As Object, ByVal valImportoDoc As Decimal, ByVal intiDAnagrafica As Integer,
                                     ByVal strRagSociale As String, ByVal strAccreditoIn As String, ByVal strDataPagamento As Object,
                                     ByVal valImportoRataResiduo As Decimal, ByVal valImportoRataSaldato As Decimal,
                                     ByVal intIDTipoConto As Integer, ByVal bitRataBloccato As Boolean, ByVal intIDBancaAzienda As Integer,
                                     ByVal intIDBancaNominativo As Integer, ByVal strDatiBancaAziendaNs As String, ByVal strDatiBancaNominativo As String,
                                     ByVal intTipoContatto As Integer, ByVal bitAcconto As Boolean, ByVal strNote As String,
                                     ByVal strTipoPagamento As String, ByVal bitStatoInvioSuWeb As Boolean, strDataVersamentoAssegni As Object,
                                     ByVal bitAssegnoIncassato As Boolean, ByVal bitRibaEmessa As Boolean)

        ' The company is read once per call, so the row belongs to the company selected at insert
        ' time; SQL_EliminaPagamento later filters on the same global.
        Dim intIDAzienda As Integer = intIDAziendaCorrente
        ' Columns and placeholders are listed in matching order. SqlClient binds parameters by
        ' name, so the AddWithValue calls below may come in any order, but every placeholder needs
        ' exactly one of them.
        Dim strSQL As String = "INSERT INTO TabPagamenti (" &
                               "[IDModPagamento], " &
                               "[DescrizionePagamento], " &
                               "[DataScadenzaRata], " &
                               "[ImportoRata], " &
                               "[Saldato], " &
                               "[Entrata], " &
                               "[Uscita], " &
                               "[TipoDocumento], " &
                               "[DescrizioneDoc], " &
                               "[IDDocumento], " &
                               "[NumeroDocumento], " &
                               "[DataFattura], " &
                               "[ImportoDocumento], " &
                               "[IDAnagrafica], " &
                               "[RagSociale_Nominativo], " &
                               "[AccreditoIn], " &
                               "[DataPagamento], " &
                               "[ImportoResiduo], " &
                               "[ImportoSaldato], " &
                               "[IDTipoConto], " &
                               "[Bloccato], " &
                               "[IDBancaAzienda], " &
                               "[IDBancaNominativo], " &
                               "[DescrBancaAzienda], " &
                               "[DescrbancaNominativo], " &
                               "[TipoContatto], " &
                               "[IDAzienda], " &
                               "[TipoPagamento], " &
                               "[Acconto]," &
                               "[Note], " &
                               "[StatoInvioSuWeb], " &
                               "[TipoOperazione], " &
                                "[DataVersamentoAssegno], " &
                               "[AssegnoIncassato], " &
                               "[RibaEmessa]) " &
                               "VALUES (" &
                               "@IDModPagamento, " &
                               "@DescrizionePagamento, " &
                               "@DataScadenzaRata, " &
                               "@ImportoRata, " &
                               "@Saldato, " &
                               "@Entrata, " &
                               "@Uscita, " &
                               "@TipoDocumento, " &
                               "@DescrizioneDoc, " &
                               "@IDDocumento, " &
                               "@NumeroDocumento, " &
                               "@DataFattura, " &
                               "@ImportoDocumento, " &
                               "@IDAnagrafica, " &
                               "@RagSociale_Nominativo, " &
                               "@AccreditoIn, " &
                               "@DataPagamento, " &
                               "@ImportoResiduo, " &
                               "@ImportoSaldato, " &
                               "@IDTipoConto, " &
                               "@Bloccato, " &
                               "@IDBancaAzienda, " &
                               "@IDBancaNominativo, " &
                               "@DescrBancaAzienda, " &
                               "@DescrbancaNominativo, " &
                               "@TipoContatto, " &
                               "@IDAzienda, " &
                               "@TipoPagamento, " &
                               "@Acconto, " &
                               "@Note, " &
                               "@StatoInvioSuWeb, " &
                               "@TipoOperazione, " &
                                "@DataVersamentoAssegno, " &
                               "@AssegnoIncassato, " &
                               "@RibaEmessa) "

        Using cn As SqlConnection = New SqlConnection(DB_connessione.strConnServer)
            Using cm As SqlCommand = New SqlCommand(strSQL, cn)

                cm.Parameters.AddWithValue("@StatoInvioSuWeb", bitStatoInvioSuWeb)
                ' Every row written by this method carries the constant operation tag "INS" in
                ' TipoOperazione.
                cm.Parameters.AddWithValue("@TipoOperazione", "INS")
                cm.Parameters.AddWithValue("@IDModPagamento", intIDModPagamento)
                ' Each text argument falls back to an empty string when Nothing, while each Object
                ' date goes through DbDateValue. Integer, Decimal and Boolean arguments are passed
                ' as given.
                cm.Parameters.AddWithValue("@DescrizionePagamento", If(strDescrPagamento Is Nothing, "", strDescrPagamento))
                cm.Parameters.AddWithValue("@DataScadenzaRata", Mod_SqlDataHelper.DbDateValue(strDataRata))
                cm.Parameters.AddWithValue("@ImportoRata", valImportoRata)
                cm.Parameters.AddWithValue("@Saldato", bitImpRataSaldato)
                cm.Parameters.AddWithValue("@Entrata", bitImpEntrata)
                cm.Parameters.AddWithValue("@Uscita", bitImpUscita)
                cm.Parameters.AddWithValue("@TipoDocumento", intIDTipoDoc)
                cm.Parameters.AddWithValue("@DescrizioneDoc", If(strDescrDoc Is Nothing, "", strDescrDoc))
                cm.Parameters.AddWithValue("@IDDocumento", intIDDoc)
                cm.Parameters.AddWithValue("@NumeroDocumento", If(strNumeroDocumento Is Nothing, "", strNumeroDocumento))
                cm.Parameters.AddWithValue("@DataFattura", Mod_SqlDataHelper.DbDateValue(strDataFattura))
                cm.Parameters.AddWithValue("@ImportoDocumento", valImportoDoc)
                cm.Parameters.AddWithValue("@IDAnagrafica", intiDAnagrafica)
                cm.Parameters.AddWithValue("@RagSociale_Nominativo", If(strRagSociale Is Nothing, "", strRagSociale))
                cm.Parameters.AddWithValue("@AccreditoIn", If(strAccreditoIn Is Nothing, "", strAccreditoIn))
                cm.Parameters.AddWithValue("@DataPagamento", Mod_SqlDataHelper.DbDateValue(strDataPagamento))
                cm.Parameters.AddWithValue("@ImportoResiduo", valImportoRataResiduo)
                cm.Parameters.AddWithValue("@ImportoSaldato", valImportoRataSaldato)
                cm.Parameters.AddWithValue("@IDTipoConto", intIDTipoConto)
                cm.Parameters.AddWithValue("@Bloccato", bitRataBloccato)
                cm.Parameters.AddWithValue("@IDBancaAzienda", intIDBancaAzienda)
                cm.Parameters.AddWithValue("@IDBancaNominativo", intIDBancaNominativo)
                ' IDAzienda uses the value captured at the start of the method, not a caller
                ' argument.
                cm.Parameters.AddWithValue("@IDAzienda", intIDAzienda)
                cm.Parameters.AddWithValue("@DescrBancaAzienda", If(strDatiBancaAziendaNs Is Nothing, "", strDatiBancaAziendaNs))
                cm.Parameters.AddWithValue("@DescrbancaNominativo", If(strDatiBancaNominativo Is Nothing, "", strDatiBancaNominativo))
                cm.Parameters.AddWithValue("@TipoContatto", intTipoContatto)
                cm.Parameters.AddWithValue("@Acconto", bitAcconto)
                cm.Parameters.AddWithValue("@TipoPagamento", If(strTipoPagamento Is Nothing, "", strTipoPagamento))
                cm.Parameters.AddWithValue("@Note", If(strNote Is Nothing, "", strNote))
                cm.Parameters.AddWithValue("@AssegnoIncassato", bitAssegnoIncassato)
                cm.Parameters.AddWithValue("@DataVersamentoAssegno", Mod_SqlDataHelper.DbDateValue(strDataVersamentoAssegni))
                cm.Parameters.AddWithValue("@RibaEmessa", bitRibaEmessa)

                Try
                    cn.Open()
                    Dim rowsAffected As Integer = cm.ExecuteNonQuery()
                    Console.WriteLine("RowsAffected: {0}", rowsAffected)

                Catch ex As Exception
                    ' The message adds IDDocumento and TipoDocumento so a failed instalment can be
                    ' traced to its document.
                    MessageBox.Show("Errore in SQL_RegistraPagamenti." & vbCrLf & ex.Message & vbCrLf & "IDDocumento = " & intIDDoc & vbCrLf & "TipoDocumento = " & intIDTipoDoc, "Pagamenti", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End Using
        End Using

    End Sub

    ''' <summary>
    ''' Sets the paid state of one TabPagamenti row by IDPagamento and derives both amounts from
    ''' valImportoRata, so the row ends either fully paid or fully open. Invalid input is reported
    ''' and the method returns without touching the database.
    ''' </summary>
    Public Sub SQL_AggiornaPagato(ByVal intIDPagamento As Integer, ByVal bitSaldato As Boolean,
                                ByVal dataPagamento As DateTime?, ByVal valImportoRata As Decimal,
                                ByVal strAccreditoIn As String, ByVal strTipoPagamento As String,
                                ByVal bitAssegnoIncassato As Boolean, ByVal dataVersamentoAssegno As DateTime?)
        Try
            ' A zero or negative id is rejected before any connection is opened.
            If intIDPagamento <= 0 Then
                MessageBox.Show("L'ID del pagamento da aggiornare non è valido.", "Aggiornamento pagamento", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Marking a row paid requires a date. The reverse is allowed: a date passed with
            ' bitSaldato False is accepted but ignored below.
            If bitSaldato AndAlso Not dataPagamento.HasValue Then
                MessageBox.Show("Non è possibile impostare il pagamento come saldato senza una data di pagamento valida.", "Aggiornamento pagamento", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim ImportoResiduo As Decimal
            Dim ImportoSaldato As Decimal
            Dim strSQL As String = "UPDATE TabPagamenti SET [Saldato] = @Saldato, [DataPagamento] = @DataPagamento, [ImportoSaldato] = @ImportoSaldato, " &
                                   "[AccreditoIn] = @AccreditoIn, [TipoPagamento] = @TipoPagamento, [ImportoResiduo] = @ImportoResiduo, " &
                                   "[AssegnoIncassato] = @AssegnoIncassato, [DataVersamentoAssegno] = @DataVersamentoAssegno WHERE IDPagamento = @IDPagamento"

            Using cn As New SqlConnection(DB_connessione.strConnServer)
                Using cm As New SqlCommand(strSQL, cn)
                    cm.Parameters.AddWithValue("@Saldato", bitSaldato)
                    cm.Parameters.AddWithValue("@IDPagamento", intIDPagamento)
                    cm.Parameters.AddWithValue("@AccreditoIn", If(strAccreditoIn Is Nothing, "", strAccreditoIn))
                    cm.Parameters.AddWithValue("@TipoPagamento", If(strTipoPagamento Is Nothing, "", strTipoPagamento))
                    cm.Parameters.AddWithValue("@AssegnoIncassato", bitAssegnoIncassato)
                    ' The cheque deposit date is nullable and goes through DbDateValue whatever
                    ' the paid flag is, so it is written even on an open row.
                    cm.Parameters.AddWithValue("@DataVersamentoAssegno", Mod_SqlDataHelper.DbDateValue(dataVersamentoAssegno))

                    ' With valImportoRata 150.00, True stores ImportoResiduo 0, ImportoSaldato
                    ' 150.00 and the given date. False stores ImportoResiduo 150.00,
                    ' ImportoSaldato 0 and a null DataPagamento.
                    If bitSaldato Then
                        cm.Parameters.AddWithValue("@DataPagamento", Mod_SqlDataHelper.DbDateValue(dataPagamento))
                        ImportoResiduo = 0
                        ImportoSaldato = valImportoRata
                    Else
                        cm.Parameters.AddWithValue("@DataPagamento", DBNull.Value)
                        ImportoResiduo = valImportoRata
                        ImportoSaldato = 0
                    End If
                    cm.Parameters.AddWithValue("@ImportoResiduo", ImportoResiduo)
                    cm.Parameters.AddWithValue("@ImportoSaldato", ImportoSaldato)
                    cn.Open()
                    Dim rowsAffected As Integer = cm.ExecuteNonQuery()
                    ' An id with no matching row updates nothing and shows no message; only the
                    ' console prints 0.
                    Console.WriteLine("RowsAffected: {0}", rowsAffected)
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show("Errore durante l'aggiornamento dello stato del pagamento." & vbCrLf & ex.Message & vbCrLf & "IDPagamento = " & intIDPagamento, "SQL_AggiornaPagato", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the highest IDPagamento stored for one document type and document id, or 0 when none
    ''' exists. After an error it also yields 0, so callers cannot tell a failure from an empty
    ''' result.
    ''' </summary>
    Public Function SQL_UltimoIDPagamRegistrato(intTipoDocumento As Integer, intIDDOc As Integer) As Integer
        Dim intUltimoIDPagamento As Integer = 0
        Try

            ' ISNULL turns the MAX of an empty match into 0. With type 3 and document 42 the text
            ' ends "WHERE TipoDocumento = 3 AND IDDocumento = 42".
            Dim strSQL As String = "SELECT ISNULL(MAX(IDPagamento), 0) AS UltimoID FROM TabPagamenti " & _
                                   "WHERE TipoDocumento = " & intTipoDocumento & " " & _
                                   "AND IDDocumento = " & intIDDOc

            Using cn As New SqlConnection(DB_connessione.strConnServer)
                Using cm As New SqlCommand(strSQL, cn)
                    cn.Open()
                    Dim result = cm.ExecuteScalar()

                    ' The query already maps an empty match to 0, so this branch only covers a
                    ' missing or null scalar.
                    If result Is Nothing OrElse result Is DBNull.Value Then
                        intUltimoIDPagamento = 0
                    Else
                        intUltimoIDPagamento = Convert.ToInt32(result)
                    End If
                End Using
            End Using

            SQL_UltimoIDPagamRegistrato = intUltimoIDPagamento

        Catch ex As Exception
            MessageBox.Show("Errore in SQL_UltimoIDPagamRegistrato." & vbCrLf & ex.Message, "Pagamenti", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Assigning Nothing to an Integer result stores 0.
            SQL_UltimoIDPagamRegistrato = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Deletes TabPagamenti rows of the current company that match strCondizAND. The condition
    ''' follows "IDAzienda = n " and must begin with AND. An empty condition deletes every payment
    ''' of that company.
    ''' </summary>
    Public Sub SQL_EliminaPagamento(ByVal strCondizAND As String)
        Try

            ' For example, " AND IDDocumento = 42 AND TipoDocumento = 3" with company 1 gives
            ' "DELETE FROM TabPagamenti WHERE IDAzienda = 1  AND IDDocumento = 42 AND
            ' TipoDocumento = 3".
            Dim strSQL As String = "DELETE FROM TabPagamenti WHERE IDAzienda = " & intIDAziendaCorrente & " " & strCondizAND

            Using cn As New SqlConnection(DB_connessione.strConnServer)
                Using cm As New SqlCommand(strSQL, cn)
                    cn.Open()
                    ' The number of deleted rows is discarded, so a condition that matches nothing
                    ' passes silently.
                    cm.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show("Errore nella sub SQL_EliminaPagamento." & vbCrLf & ex.Message, "Pagamenti", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub

End Module
