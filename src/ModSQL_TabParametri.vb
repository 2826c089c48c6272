Imports System.Data.SqlClient
Imports System.Text
''' <summary>
''' Gathers the reads and writes of TAB_PARAMETRI, whose rows are keyed by IDAzienda. Because it is
''' a Module, its members are shared and are called without an instance. Most of them pick the row
''' through the global intIDAziendaCorrente, so that variable must hold the active company before
''' any getter, the update or the insert runs.
''' </summary>
Module ModSQL_TabParametri

    ''' <summary>
    ''' Shared scratch string for the single-value getters. Each getter overwrites it with its own
    ''' SELECT just before handing it to the helper, so after a call it holds only the last query
    ''' built, and nothing should read it expecting a particular getter's text.
    ''' </summary>
    Dim Sql As String

    ''' <summary>
    ''' Returns how many rows TAB_PARAMETRI holds, either for one company or, when no ID is given,
    ''' for the whole table. SQL_VerificaLoginAttivo calls it with Nothing to learn whether any
    ''' settings exist at all before it reads the login flag.
    ''' </summary>
    Public Function SQL_ContaRecInTAB_PARAMETRI_(ByVal strIDAzienda As String) As Integer
        Dim StringaWhere As New StringBuilder

        ' VB compares a string with Nothing as if Nothing were the empty string, so both Nothing
        ' and "" skip the filter and the count covers every company.
        If strIDAzienda <> Nothing Then
            ' The text must be a whole number in Int32 range. "abc" or "99999999999" throws here,
            ' outside the Try, so the exception reaches the caller before any connection opens.
            ' Parsing first also puts only digits in the query: " 7" becomes 7 and the clause
            ' reads IDAzienda = '7'.
            Dim intIDAzienda As Integer = Convert.ToInt32(strIDAzienda)
            StringaWhere.Append("WHERE IDAzienda = '" & intIDAzienda & "'")
        End If

        ' Substring(0) yields the whole builder text, so with no company the statement is just the
        ' bare COUNT over TAB_PARAMETRI followed by a trailing space.
        Dim SqlCountRow As String = " SELECT COUNT(*) FROM TAB_PARAMETRI " & StringaWhere.ToString.Substring(0)

        ' The Using block closes and disposes the connection on every exit path, including the
        ' early Return inside the Try.
        Using conn As New SqlClient.SqlConnection(strConnServer)
            Dim cmd As New SqlCommand(SqlCountRow, conn)
            Try
                conn.Open()
                ' COUNT(*) always yields exactly one row, so ExecuteScalar does not return Nothing
                ' here and an empty table gives 0. A failure opening the connection or running the
                ' query is raised again to the caller, so an unreachable server does not look
                ' the same to callers as an empty table.
                Return Convert.ToInt32(cmd.ExecuteScalar())
            Catch ex As Exception
                Throw
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Reads NumDecTotaliDoc, the decimals for document totals, from the current company's row. The
    ''' value is the one the insert and update store from intIDNumDecTotaliDoc. What comes back when
    ''' no row matches depends on cl._sqlScalar_int.
    ''' </summary>
    Public Function SQL_intNumDecTotDoc() As Integer
        Dim StringaWhere As New StringBuilder

        ' The company ID is concatenated into the text inside single quotes. With
        ' intIDAziendaCorrente = 3 the full query is SELECT NumDecTotaliDoc FROM TAB_PARAMETRI
        ' WHERE IDAzienda = '3'.
        StringaWhere.Append("WHERE IDAzienda = '" & intIDAziendaCorrente & "'")

        Sql = "SELECT NumDecTotaliDoc FROM TAB_PARAMETRI " & StringaWhere.ToString.Substring(0)
        Return cl._sqlScalar_int(Sql, Nothing)
    End Function

    ''' <summary>
    ''' Same pattern as the totals getter, but for NumDecPrezzo, the price decimals. Like the
    ''' others, it writes its SELECT into the shared Sql field before the call.
    ''' </summary>
    Public Function SQL_intNumDecPrz() As Integer
        Dim StringaWhere As New StringBuilder

        StringaWhere.Append("WHERE IDAzienda = '" & intIDAziendaCorrente & "'")

        Sql = "SELECT NumDecPrezzo FROM TAB_PARAMETRI " & StringaWhere.ToString.Substring(0)
        Return cl._sqlScalar_int(Sql, Nothing)
    End Function

    ''' <summary>
    ''' Same pattern for NumDecQta, the quantity decimals, which the insert and update store from
    ''' their intIDNumDecQta argument.
    ''' </summary>
    Public Function SQL_intNumDecQta() As Integer
        Dim StringaWhere As New StringBuilder

        StringaWhere.Append("WHERE IDAzienda = '" & intIDAziendaCorrente & "'")

        Sql = "SELECT NumDecQta FROM TAB_PARAMETRI " & StringaWhere.ToString.Substring(0)
        Return cl._sqlScalar_int(Sql, Nothing)

    End Function

    ''' <summary>
    ''' Returns IDNumPredefFV for the current company, the default numbering ID that the insert and
    ''' update store from intIDNumPredefFV.
    ''' </summary>
    Public Function SQL_intNumerazPredefFV() As Integer
        Dim StringaWhere As New StringBuilder

        StringaWhere.Append("WHERE IDAzienda = '" & intIDAziendaCorrente & "'")

        Sql = "SELECT IDNumPredefFV FROM TAB_PARAMETRI " & StringaWhere.ToString.Substring(0)
        Return cl._sqlScalar_int(Sql, Nothing)

    End Function

    ''' <summary>
    ''' Returns IDNumPredefDDTV for the current company. The method name ends in DDT, but the column
    ''' read is the DDTV one, written from intIDNumPredefDDTV.
    ''' </summary>
    Public Function SQL_intNumerazPredefDDT() As Integer
        Dim StringaWhere As New StringBuilder

        StringaWhere.Append("WHERE IDAzienda = '" & intIDAziendaCorrente & "'")

        Sql = "SELECT IDNumPredefDDTV FROM TAB_PARAMETRI " & StringaWhere.ToString.Substring(0)
        Return cl._sqlScalar_int(Sql, Nothing)
    End Function

    ''' <summary>
    ''' Returns IDNumPredefPREV for the current company, the value stored from intIDNumPredefPREV.
    ''' </summary>
    Public Function SQL_intNumerazPredefPREV() As Integer
        Dim StringaWhere As New StringBuilder

        StringaWhere.Append("WHERE IDAzienda = '" & intIDAziendaCorrente & "'")

        Sql = "SELECT IDNumPredefPREV FROM TAB_PARAMETRI " & StringaWhere.ToString.Substring(0)
        Return cl._sqlScalar_int(Sql, Nothing)
    End Function

    ''' <summary>
    ''' Returns IDNumPredefVB for the current company, the value stored from intIDNumPredefVB.
    ''' </summary>
    Public Function SQL_intNumerazPredefVB() As Integer
        Dim StringaWhere As New StringBuilder

        StringaWhere.Append("WHERE IDAzienda = '" & intIDAziendaCorrente & "'")

        Sql = "SELECT IDNumPredefVB FROM TAB_PARAMETRI " & StringaWhere.ToString.Substring(0)
        Return cl._sqlScalar_int(Sql, Nothing)
    End Function

    ''' <summary>
    ''' Returns IDNumPredefNC for the current company, the value stored from intIDNumPredefNC.
    ''' </summary>
    Public Function SQL_intNumerazPredefNC() As Integer
        Dim StringaWhere As New StringBuilder

        StringaWhere.Append("WHERE IDAzienda = '" & intIDAziendaCorrente & "'")

        Sql = "SELECT IDNumPredefNC FROM TAB_PARAMETRI " & StringaWhere.ToString.Substring(0)
        Return cl._sqlScalar_int(Sql, Nothing)
    End Function

    ''' <summary>
    ''' The column read is MovimentaArticoloQtaZero, the bit that the insert and update write from
    ''' bitMovimentaArticoloQtaZero. It is taken from the current company's row through
    ''' cl.sqlScalar_bit.
    ''' </summary>
    Public Function SQL_ConsentiMovSottoscorta() As Boolean
        Dim StringaWhere As New StringBuilder

        StringaWhere.Append("WHERE IDAzienda = '" & intIDAziendaCorrente & "'")

        Sql = "SELECT MovimentaArticoloQtaZero FROM TAB_PARAMETRI " & StringaWhere.ToString.Substring(0)
        Return cl.sqlScalar_bit(Sql)

    End Function

    ''' <summary>
    ''' Adds a new settings row, filling every column from the arguments in one INSERT. Nothing here
    ''' checks whether a row for the company already exists, so a caller wanting one row per company
    ''' should consult SQL_ContaRecInTAB_PARAMETRI_ first. The IDAzienda column is filled from
    ''' intIDAziendaCorrente.
    ''' </summary>
    Public Sub SQL_INSERT_TabParametri(ByVal bitDBAttivaLogin As Boolean,
                                       ByVal valPercRitAcconto As Single,
                                       ByVal bitAvvisaQtaInferiore As Boolean,
                                       ByVal intListinoPredefVB As Integer,
                                       ByVal intIDCodIvaPredef As Integer,
                                       ByVal intIDContoAcq As Integer,
                                       ByVal intIDContoVend As Integer,
                                       ByVal intIDIDContoServ As Integer,
                                       ByVal intIDNumPredefFV As Integer,
                                       ByVal intIDNumPredefDDTV As Integer,
                                       ByVal intIDNumPredefPREV As Integer,
                                       ByVal intIDNumPredefVB As Integer,
                                       ByVal intIDNumPredefNC As Integer,
                                       ByVal intIDNumPredefFC As Integer,
                                       ByVal intIDNumDecPrezzo As Integer,
                                       ByVal intIDNumDecQta As Integer,
                                       ByVal intIDNumDecTotaliDoc As Integer,
                                       ByVal intIDNumListini As Integer,
                                       ByVal bitIncrementaQtaInRigaDoc As Boolean,
                                       ByVal bitProponiLottoScadImmediata As Boolean,
                                       ByVal bitEcoContributo As Boolean,
                                       ByVal strNotaStampaPieDiPagFatt As String,
                                       ByVal strNotaStampaNotaGenFatt As String,
                                       ByVal strNotaStampaPieDiPagFattProf As String,
                                       ByVal strNotaStampaNotaGenFattProf As String,
                                       ByVal strNotaStampaPieDiPagDDT As String,
                                       ByVal strNotaStampaNotaGenDDT As String,
                                       ByVal strNotaStampaPieDiPagPrev As String,
                                       ByVal strNotaStampaNotaGenPrev As String,
                                       ByVal strNotaStampaPieDiPagNC As String,
                                       ByVal strNotaStampaNotaGenNC As String,
                                       ByVal strNotaStampaPieDiPagOrdineVen As String,
                                       ByVal strNotaStampaNotaGenOrdineVen As String,
                                       ByVal strNotaStampaPieDiPagOrdineAcq As String,
                                       ByVal strNotaStampaNotaGenOrdineAcq As String,
                                       ByVal strNotaStampaPieDiPagVB As String,
                                       ByVal strNotaStampaNotaGenVB As String,
                                       ByVal intIDNumPredefOrdV As Integer,
                                       ByVal intIDNumPredefOrdAcq As Integer,
                                       ByVal bitMovimentaArticoloQtaZero As Boolean,
                                       ByVal bitInFattcaricoInsPrzDaUltimaFatt As Boolean,
                                       ByVal strImpostazScontiDettArtNeiDoc As String,
                                       ByVal intIDAzienda As Integer,
                                       ByVal intIDMagPredef As Integer,
                                       ByVal intIDcategPredef As Integer,
                                       ByVal intIDUMPredef As Integer,
                                       ByVal bitverificaInsCodFiscale As Boolean,
                                       ByVal bitverificaInsPiva As Boolean,
                                       ByVal strPathFileAllegati As String,
                                       ByVal strNumFattPA As String,
                                       ByVal bitCentriDiCosto As Boolean,
                                       ByVal bitGeneraBarcodeAutom As Boolean,
                                       ByVal intIDNumPredefRF As Integer,
                                       ByVal strNotaStampaPieDiPagRF As String,
                                       ByVal strNotaStampaNotaGenRF As String,
                                       ByVal strCodContoEBanca As String,
                                       ByVal strCodContoUBanca As String,
                                       ByVal strCodContoECassa As String,
                                       ByVal strCodContoUCassa As String,
                                       ByVal strPathCartellaallegatiDoc As String,
                                       ByVal bitCopiaFileAllegInCartella As Boolean,
                                       ByVal strUmPesoPredef As String)

        ' The column list and the VALUES list are paired purely by position, so they must stay the
        ' same length and in the same order. Adding a setting means a column name here, a
        ' placeholder at the same position in VALUES, and an AddWithValue call below. Some
        ' arguments feed differently named columns: intIDCodIvaPredef goes to AliquotaPredef,
        ' bitGeneraBarcodeAutom to GeneraBarcode, strPathFileAllegati to PathCartellaFileAllegati,
        ' and bitCopiaFileAllegInCartella to CopiaFileInCartellaPredefinita.
        Dim strQuery As String = "INSERT INTO TAB_PARAMETRI ([DBAttivaLogin],[PercRitAcconto],[AvvisaQtaInferiore]," &
            "[ListinoPredefVB],[AliquotaPredef],[IDContoAcq],[IDContoVend],[IDContoServ],[IDNumPredefFV],[IDNumPredefDDTV] " &
            ",[IDNumPredefPREV],[IDNumPredefVB] " &
            ",[IDNumPredefNC],[IDNumPredefFC],[IDNumPredefOrdV],[IDNumPredefOrdAcq],[NumDecPrezzo],[NumDecQta] " &
            ",[NumDecTotaliDoc],[NumListini] " &
            ",[IncrementaQtaInRigaDoc] " &
            ",[ProponiLottoScadImmediata],[EcoContributo] " &
            ",[NotaStampaPieDiPagFatt],[NotaStampaNotaGenFatt],[NotaStampaPieDiPagFattProf] " &
            ",[NotaStampaNotaGenFattProf] " &
            ",[NotaStampaPieDiPagDDT] " &
            ",[NotaStampaNotaGenDDT] " &
            ",[NotaStampaPieDiPagPrev] " &
            ",[NotaStampaNotaGenPrev] " &
            ",[NotaStampaPieDiPagNC],[NotaStampaNotaGenNC] " &
            ",[NotaStampaPieDiPagOrdineVen], [NotaStampaNotaGenOrdineVen], [NotaStampaPieDiPagOrdineAcq] " &
            ",[NotaStampaNotaGenOrdineAcq] " &
            ",[NotaStampaPieDiPagVB] " &
            ",[NotaStampaNotaGenVB] " &
            ",[MovimentaArticoloQtaZero], [InFattcaricoInsPrzDaUltimaFatt] " &
            ",[ImpostazScontiDettArtNeiDoc], [IDAzienda], [IDMagazzinoPredef], [IDCategoriaPredef] " &
            ",[IDUmPredef], [verificaInsCodFiscale], [verificaInsPiva], [PathCartellaFileAllegati], [NumFattPA], [CentriDiCosto], [GeneraBarcode], [IDNumPredefRF], [NotaStampaPieDiPagRF], [NotaStampaNotaGenRF], [CodContoEBanca], [CodContoUBanca], [CodContoECassa], [CodContoUCassa],[PathCartellaAllegatiDoc], [CopiaFileInCartellaPredefinita], [UmPesoPredef]) " &
            "VALUES (@DBAttivaLogin, " &
            " @PercRitAcconto, @AvvisaQtaInferiore, @ListinoPredefVB, @AliquotaPredef, @IDContoAcq, @IDContoVend, @IDContoServ, @IDNumPredefFV, @IDNumPredefDDTV ,@IDNumPredefPREV, @IDNumPredefVB, @IDNumPredefNC, @IDNumPredefFC, @IDNumPredefOrdV, @IDNumPredefOrdAcq, @NumDecPrezzo, @NumDecQta" &
            ", @NumDecTotaliDoc, @NumListini ,@IncrementaQtaInRigaDoc" &
            ", @ProponiLottoScadImmediata, @EcoContributo, @NotaStampaPieDiPagFatt" &
            ", @NotaStampaNotaGenFatt, @NotaStampaPieDiPagFattProf " &
            ",@NotaStampaNotaGenFattProf" &
            ", @NotaStampaPieDiPagDDT" &
            ", @NotaStampaNotaGenDDT, @NotaStampaPieDiPagPrev" &
            ", @NotaStampaNotaGenPrev, @NotaStampaPieDiPagNC, @NotaStampaNotaGenNC " &
            ",@NotaStampaPieDiPagOrdineVen, @NotaStampaNotaGenOrdineVen, @NotaStampaPieDiPagOrdineAcq, @NotaStampaNotaGenOrdineAcq, @NotaStampaPieDiPagVB, @NotaStampaNotaGenVB " &
            ",@MovimentaArticoloQtaZero, @InFattcaricoInsPrzDaUltimaFatt, @ImpostazScontiDettArtNeiDoc, @IDAzienda, @IDMagazzinoPredef, @IDCategoriaPredef, @IDUmPredef, @verificaInsCodFiscale, @verificaInsPiva ,@PathCartellaFileAllegati, @NumFattPA, @CentriDiCosto, @GeneraBarcode, @IDNumPredefRF, @NotaStampaPieDiPagRF, @NotaStampaNotaGenRF, @CodContoEBanca, @CodContoUBanca, @CodContoECassa, @CodContoUCassa, @PathCartellaAllegatiDoc, @CopiaFileInCartellaPredefinita, @UmPesoPredef)"

        ' No Try surrounds this block, so a failed open, a constraint violation or a missing
        ' parameter value raises to the caller. The Using still closes the connection on the way
        ' out.
        Using conn As New SqlClient.SqlConnection(strConnServer)
            ''#Region "CREO IL COMMAND"    
            Dim comm As New SqlCommand(strQuery, conn)

            '' PASSO I PARAMETRI
            comm.Parameters.AddWithValue("@DBAttivaLogin", bitDBAttivaLogin)
            ' AddWithValue infers the SQL type from the .NET type, so the Single percentage is
            ' sent as real and each Boolean as bit.
            comm.Parameters.AddWithValue("@PercRitAcconto", valPercRitAcconto)
            comm.Parameters.AddWithValue("@AvvisaQtaInferiore", bitAvvisaQtaInferiore)
            comm.Parameters.AddWithValue("@ListinoPredefVB", intListinoPredefVB)
            comm.Parameters.AddWithValue("@AliquotaPredef", intIDCodIvaPredef)
            comm.Parameters.AddWithValue("@IDContoAcq", intIDContoAcq)
            comm.Parameters.AddWithValue("@IDContoVend", intIDContoVend)
            comm.Parameters.AddWithValue("@IDContoServ", intIDIDContoServ)
            comm.Parameters.AddWithValue("@IDNumPredefFV", intIDNumPredefFV)
            comm.Parameters.AddWithValue("@IDNumPredefDDTV", intIDNumPredefDDTV)
            comm.Parameters.AddWithValue("@IDNumPredefPREV", intIDNumPredefPREV)
            comm.Parameters.AddWithValue("@IDNumPredefVB", intIDNumPredefVB)
            comm.Parameters.AddWithValue("@IDNumPredefNC", intIDNumPredefNC)
            comm.Parameters.AddWithValue("@IDNumPredefFC", intIDNumPredefFC)
            comm.Parameters.AddWithValue("@IDNumPredefOrdV", intIDNumPredefOrdV)
            comm.Parameters.AddWithValue("@IDNumPredefOrdAcq", intIDNumPredefOrdAcq)
            ' Parameters are matched by name, not by the order of these calls. Binding
            ' @IDNumPredefRF here, ahead of the decimals, still lands it in the IDNumPredefRF
            ' column near the end of the column list.
            comm.Parameters.AddWithValue("@IDNumPredefRF", intIDNumPredefRF)
            comm.Parameters.AddWithValue("@NumDecPrezzo", intIDNumDecPrezzo)
            comm.Parameters.AddWithValue("@NumDecQta", intIDNumDecQta)
            comm.Parameters.AddWithValue("@NumDecTotaliDoc", intIDNumDecTotaliDoc)
            comm.Parameters.AddWithValue("@NumListini", intIDNumListini)
            comm.Parameters.AddWithValue("@IncrementaQtaInRigaDoc", bitIncrementaQtaInRigaDoc)
            comm.Parameters.AddWithValue("@ProponiLottoScadImmediata", bitProponiLottoScadImmediata)
            comm.Parameters.AddWithValue("@EcoContributo", bitEcoContributo)
            ' The note strings are bound as given. A Nothing argument yields a parameter whose
            ' Value is null, which SqlCommand refuses at execution as a parameter that was not
            ' supplied, so callers pass "" for an empty note.
            comm.Parameters.AddWithValue("@NotaStampaPieDiPagFatt", strNotaStampaPieDiPagFatt)
            comm.Parameters.AddWithValue("@NotaStampaNotaGenFatt", strNotaStampaNotaGenFatt)
            comm.Parameters.AddWithValue("@NotaStampaPieDiPagFattProf", strNotaStampaPieDiPagFattProf)
            comm.Parameters.AddWithValue("@NotaStampaNotaGenFattProf", strNotaStampaNotaGenFattProf)
            comm.Parameters.AddWithValue("@NotaStampaPieDiPagDDT", strNotaStampaPieDiPagDDT)
            comm.Parameters.AddWithValue("@NotaStampaNotaGenDDT", strNotaStampaNotaGenDDT)
            comm.Parameters.AddWithValue("@NotaStampaPieDiPagPrev", strNotaStampaPieDiPagPrev)
            comm.Parameters.AddWithValue("@NotaStampaNotaGenPrev", strNotaStampaNotaGenPrev)
            comm.Parameters.AddWithValue("@NotaStampaPieDiPagNC", strNotaStampaPieDiPagNC)
            comm.Parameters.AddWithValue("@NotaStampaNotaGenNC", strNotaStampaNotaGenNC)
            comm.Parameters.AddWithValue("@NotaStampaPieDiPagOrdineVen", strNotaStampaPieDiPagOrdineVen)
            comm.Parameters.AddWithValue("@NotaStampaNotaGenOrdineVen", strNotaStampaNotaGenOrdineVen)
            comm.Parameters.AddWithValue("@NotaStampaPieDiPagOrdineAcq", strNotaStampaPieDiPagOrdineAcq)
            comm.Parameters.AddWithValue("@NotaStampaNotaGenOrdineAcq", strNotaStampaNotaGenOrdineAcq)
            comm.Parameters.AddWithValue("@NotaStampaPieDiPagVB", strNotaStampaPieDiPagVB)
            comm.Parameters.AddWithValue("@NotaStampaNotaGenVB", strNotaStampaNotaGenVB)
            comm.Parameters.AddWithValue("@NotaStampaPieDiPagRF", strNotaStampaPieDiPagRF)
            comm.Parameters.AddWithValue("@NotaStampaNotaGenRF", strNotaStampaNotaGenRF)

            comm.Parameters.AddWithValue("@MovimentaArticoloQtaZero", bitMovimentaArticoloQtaZero)
            comm.Parameters.AddWithValue("@InFattcaricoInsPrzDaUltimaFatt", bitInFattcaricoInsPrzDaUltimaFatt)
            comm.Parameters.AddWithValue("@ImpostazScontiDettArtNeiDoc", strImpostazScontiDettArtNeiDoc)
            ' The company key comes from the global current company, so intIDAziendaCorrente must
            ' be set to the intended company before the insert runs.
            comm.Parameters.AddWithValue("@IDAzienda", intIDAziendaCorrente)
            comm.Parameters.AddWithValue("@IDMagazzinoPredef", intIDMagPredef)
            comm.Parameters.AddWithValue("@IDCategoriaPredef", intIDcategPredef)
            comm.Parameters.AddWithValue("@IDUmPredef", intIDUMPredef)
            comm.Parameters.AddWithValue("@verificaInsCodFiscale", bitverificaInsCodFiscale)
            comm.Parameters.AddWithValue("@verificaInsPiva", bitverificaInsPiva)
            ' These two paths are the only strings turned from Nothing into "" before binding, so
            ' a form that leaves them unset can still insert.
            If strPathFileAllegati Is Nothing Then
                comm.Parameters.AddWithValue("@PathCartellaFileAllegati", "")
            Else
                comm.Parameters.AddWithValue("@PathCartellaFileAllegati", strPathFileAllegati)
            End If
            If strNumFattPA Is Nothing Then
                comm.Parameters.AddWithValue("@NumFattPA", "")
            Else
                comm.Parameters.AddWithValue("@NumFattPA", strNumFattPA)
            End If
            comm.Parameters.AddWithValue("@CentriDiCosto", bitCentriDiCosto)
            comm.Parameters.AddWithValue("@GeneraBarcode", bitGeneraBarcodeAutom)

            ' ToString is applied to the SqlParameter that AddWithValue returns, and its text is
            ' discarded. The bound value is untouched and stays the string as passed, Nothing
            ' included.
            comm.Parameters.AddWithValue("@CodContoEBanca", strCodContoEBanca).ToString()
            comm.Parameters.AddWithValue("@CodContoUBanca", strCodContoUBanca).ToString()
            comm.Parameters.AddWithValue("@CodContoECassa", strCodContoECassa).ToString()
            comm.Parameters.AddWithValue("@CodContoUCassa", strCodContoUCassa).ToString()

            comm.Parameters.AddWithValue("@PathCartellaAllegatiDoc", strPathCartellaallegatiDoc).ToString()
            comm.Parameters.AddWithValue("@CopiaFileInCartellaPredefinita", bitCopiaFileAllegInCartella)
            comm.Parameters.AddWithValue("@UmPesoPredef", strUmPesoPredef).ToString()

            ''#Region "ESEGUO QUERY"
            conn.Open()

            ' ExecuteNonQuery returns the affected row count, 1 for this single-row INSERT. The
            ' count is only written to the console; the Sub returns nothing.
            Dim intNumRows As Integer = comm.ExecuteNonQuery()
            Console.WriteLine("RowsAffected: {0}", intNumRows)

        End Using
    End Sub

    ''' <summary>
    ''' Overwrites every settings column of the current company's row in one UPDATE, taking the same
    ''' arguments as the insert minus the company ID. Because all columns are set, a caller that
    ''' wants to change one setting must still pass the current values of all the others, or they
    ''' are replaced.
    ''' </summary>
    Public Sub SQL_ModificaTabParametri(ByVal bitDBAttivaLogin As Boolean,
                                        ByVal valPercRitAcconto As Single,
                                        ByVal bitAvvisaQtaInferiore As Boolean,
                                        ByVal intListinoPredefVB As Integer,
                                        ByVal intIDCodIvaPredef As Integer,
                                        ByVal intIDContoAcq As Integer,
                                        ByVal intIDContoVend As Integer,
                                        ByVal intIDIDContoServ As Integer,
                                        ByVal intIDNumPredefFV As Integer,
                                        ByVal intIDNumPredefDDTV As Integer,
                                        ByVal intIDNumPredefPREV As Integer,
                                        ByVal intIDNumPredefVB As Integer,
                                        ByVal intIDNumPredefNC As Integer,
                                        ByVal intIDNumPredefFC As Integer,
                                        ByVal intIDNumDecPrezzo As Integer,
                                        ByVal intIDNumDecQta As Integer,
                                        ByVal intIDNumDecTotaliDoc As Integer,
                                        ByVal intIDNumListini As Integer,
                                        ByVal bitIncrementaQtaInRigaDoc As Boolean,
                                        ByVal bitProponiLottoScadImmediata As Boolean,
                                        ByVal bitEcoContributo As Boolean,
                                        ByVal strNotaStampaPieDiPagFatt As String,
                                        ByVal strNotaStampaNotaGenFatt As String,
                                        ByVal strNotaStampaPieDiPagFattProf As String,
                                        ByVal strNotaStampaNotaGenFattProf As String,
                                        ByVal strNotaStampaPieDiPagDDT As String,
                                        ByVal strNotaStampaNotaGenDDT As String,
                                        ByVal strNotaStampaPieDiPagPrev As String,
                                        ByVal strNotaStampaNotaGenPrev As String,
                                        ByVal strNotaStampaPieDiPagNC As String,
                                        ByVal strNotaStampaNotaGenNC As String,
                                        ByVal strNotaStampaPieDiPagOrdineVen As String,
                                        ByVal strNotaStampaNotaGenOrdineVen As String,
                                        ByVal strNotaStampaPieDiPagOrdineAcq As String,
                                        ByVal strNotaStampaNotaGenOrdineAcq As String,
                                        ByVal strNotaStampaPieDiPagVB As String,
                                        ByVal strNotaStampaNotaGenVB As String,
                                        ByVal intIDNumPredefOrdV As Integer,
                                        ByVal intIDNumPredefOrdAcq As Integer,
                                        ByVal bitMovimentaArticoloQtaZero As Boolean,
                                        ByVal bitInFattcaricoInsPrzDaUltimaFatt As Boolean,
                                        ByVal strImpostazScontiDettArtNeiDoc As String,
                                        ByVal intIDMagPredef As Integer,
                                        ByVal intIDcategPredef As Integer,
                                        ByVal intIDUMPredef As Integer,
                                        ByVal bitverificaInsCodFiscale As Boolean,
                                        ByVal bitverificaInsPiva As Boolean,
                                        ByVal strPathFileAllegati As String,
                                        ByVal strNumFattPA As String,
                                        ByVal bitCentriDiCosto As Boolean,
                                        ByVal bitGeneraBarcodeAutom As Boolean,
                                        ByVal intIDNumPredefRF As Integer,
                                        ByVal strNotaStampaPieDiPagRF As String,
                                        ByVal strNotaStampaNotaGenRF As String,
                                        ByVal strCodContoEBanca As String,
                                        ByVal strCodContoUBanca As String,
                                        ByVal strCodContoECassa As String,
                                        ByVal strCodContoUCassa As String,
                                        ByVal strPathCartellaallegatiDoc As String,
                                        ByVal bitCopiaFileAllegInCartella As Boolean,
                                        ByVal strUmPesoPredef As String)
        ' The WHERE clause is concatenated at the end of the SET list; with intIDAziendaCorrente =
        ' 4 the statement ends in WHERE IDAzienda = '4'. Every row with that ID is updated. When
        ' none exists, the statement changes nothing, raises no error and does not fall back to
        ' inserting.
        Dim strQuery As String = "UPDATE TAB_PARAMETRI SET [DBAttivaLogin] = @DBAttivaLogin " &
            ",[PercRitAcconto] = @PercRitAcconto " &
            ",[AvvisaQtaInferiore] = @AvvisaQtaInferiore " &
            ",[ListinoPredefVB] = @ListinoPredefVB " &
            ",[AliquotaPredef] = @AliquotaPredef " &
            ",[IDContoAcq] = @IDContoAcq " &
            ",[IDContoVend] = @IDContoVend " &
            ",[IDContoServ] = @IDContoServ " &
            ",[IDNumPredefFV] = @IDNumPredefFV " &
            ",[IDNumPredefDDTV] = @IDNumPredefDDTV " &
            ",[IDNumPredefPREV] = @IDNumPredefPREV " &
            ",[IDNumPredefVB] = @IDNumPredefVB " &
            ",[IDNumPredefNC] = @IDNumPredefNC " &
            ",[IDNumPredefFC] = @IDNumPredefFC " &
            ",[IDNumPredefOrdV] = @IDNumPredefOrdV " &
            ",[IDNumPredefOrdAcq] = @IDNumPredefOrdAcq " &
            ",[NumDecPrezzo] = @NumDecPrezzo " &
            ",[NumDecQta] = @NumDecQta " &
            ",[NumDecTotaliDoc] = @NumDecTotaliDoc " &
            ",[NumListini] = @NumListini " &
            ",[IncrementaQtaInRigaDoc] = @IncrementaQtaInRigaDoc " &
            ",[ProponiLottoScadImmediata] = @ProponiLottoScadImmediata " &
            ",[EcoContributo] = @EcoContributo ,[CentriDiCosto] = @CentriDiCosto " &
            ",[NotaStampaPieDiPagFatt] = @NotaStampaPieDiPagFatt " &
            ",[NotaStampaNotaGenFatt] = @NotaStampaNotaGenFatt " &
            ",[NotaStampaPieDiPagFattProf] = @NotaStampaPieDiPagFattProf " &
            ",[NotaStampaNotaGenFattProf] = @NotaStampaNotaGenFattProf " &
            ",[NotaStampaPieDiPagDDT] = @NotaStampaPieDiPagDDT " &
            ",[NotaStampaNotaGenDDT] = @NotaStampaNotaGenDDT " &
            ",[NotaStampaPieDiPagPrev] = @NotaStampaPieDiPagPrev " &
            ",[NotaStampaNotaGenPrev] = @NotaStampaNotaGenPrev " &
            ",[NotaStampaPieDiPagNC] = @NotaStampaPieDiPagNC " &
            ",[NotaStampaNotaGenNC] = @NotaStampaNotaGenNC " &
            ",[NotaStampaPieDiPagOrdineVen] = @NotaStampaPieDiPagOrdineVen " &
            ",[NotaStampaNotaGenOrdineVen] = @NotaStampaNotaGenOrdineVen " &
            ",[NotaStampaPieDiPagOrdineAcq] = @NotaStampaPieDiPagOrdineAcq " &
            ",[NotaStampaNotaGenOrdineAcq] =@NotaStampaNotaGenOrdineAcq " &
            ",[NotaStampaPieDiPagVB] = @NotaStampaPieDiPagVB " &
            ",[NotaStampaNotaGenVB] =@NotaStampaNotaGenVB " &
            ",[MovimentaArticoloQtaZero] =@MovimentaArticoloQtaZero " &
            ",[InFattcaricoInsPrzDaUltimaFatt] =@InFattcaricoInsPrzDaUltimaFatt " &
            ",[ImpostazScontiDettArtNeiDoc] = @ImpostazScontiDettArtNeiDoc " &
            ",[IDMagazzinoPredef] = @IDMagazzinoPredef " &
            ",[IDCategoriaPredef] = @IDCategoriaPredef " &
            ",[IDUmPredef] = @IDUmPredef " &
            ",[verificaInsCodFiscale] = @verificaInsCodFiscale " &
            ",[verificaInsPiva] = @verificaInsPiva " &
            ",[PathCartellaFileAllegati] = @PathCartellaFileAllegati " &
            ",[NumFattPA] = @NumFattPA " &
            ",[GeneraBarcode] = @GeneraBarcode " &
            ",[IDNumPredefRF] = @IDNumPredefRF " &
            ",[NotaStampaPieDiPagRF] = @NotaStampaPieDiPagRF " &
            ",[NotaStampaNotaGenRF] = @NotaStampaNotaGenRF " &
            ",[CodContoEBanca] = @CodContoEBanca " &
            ",[CodContoUBanca] = @CodContoUBanca " &
            ",[CodContoECassa] = @CodContoECassa " &
            ",[CodContoUCassa] = @CodContoUCassa " &
            ",[PathCartellaAllegatiDoc] = @PathCartellaAllegatiDoc " &
            ",[CopiaFileInCartellaPredefinita] = @CopiaFileInCartellaPredefinita " &
            ",[UmPesoPredef] = @UmPesoPredef " &
             "WHERE IDAzienda = '" & intIDAziendaCorrente & "'"
        ' As in the insert, there is no Try here, so database errors propagate to the caller after
        ' the Using closes the connection.
        Using conn As New SqlClient.SqlConnection(strConnServer)
            ''#Region "CREO IL COMMAND"    
            Dim comm As New SqlCommand(strQuery, conn)

            ''passo i parametri
            comm.Parameters.AddWithValue("@DBAttivaLogin", bitDBAttivaLogin)
            ' Each placeholder in the SET list needs a parameter bound below, or execution fails.
            ' An extra bound parameter that the text never uses is ignored by SQL Server.
            comm.Parameters.AddWithValue("@PercRitAcconto", valPercRitAcconto)
            comm.Parameters.AddWithValue("@AvvisaQtaInferiore", bitAvvisaQtaInferiore)
            comm.Parameters.AddWithValue("@ListinoPredefVB", intListinoPredefVB)
            comm.Parameters.AddWithValue("@AliquotaPredef", intIDCodIvaPredef)
            comm.Parameters.AddWithValue("@IDContoAcq", intIDContoAcq)
            comm.Parameters.AddWithValue("@IDContoVend", intIDContoVend)
            comm.Parameters.AddWithValue("@IDContoServ", intIDIDContoServ)
            comm.Parameters.AddWithValue("@IDNumPredefFV", intIDNumPredefFV)
            comm.Parameters.AddWithValue("@IDNumPredefDDTV", intIDNumPredefDDTV)
            comm.Parameters.AddWithValue("@IDNumPredefPREV", intIDNumPredefPREV)
            comm.Parameters.AddWithValue("@IDNumPredefVB", intIDNumPredefVB)
            comm.Parameters.AddWithValue("@IDNumPredefNC", intIDNumPredefNC)
            comm.Parameters.AddWithValue("@IDNumPredefFC", intIDNumPredefFC)
            comm.Parameters.AddWithValue("@IDNumPredefOrdV", intIDNumPredefOrdV)
            comm.Parameters.AddWithValue("@IDNumPredefOrdAcq", intIDNumPredefOrdAcq)
            comm.Parameters.AddWithValue("@NumDecPrezzo", intIDNumDecPrezzo)
            comm.Parameters.AddWithValue("@NumDecQta", intIDNumDecQta)
            comm.Parameters.AddWithValue("@NumDecTotaliDoc", intIDNumDecTotaliDoc)
            comm.Parameters.AddWithValue("@NumListini", intIDNumListini)
            comm.Parameters.AddWithValue("@IncrementaQtaInRigaDoc", bitIncrementaQtaInRigaDoc)
            comm.Parameters.AddWithValue("@ProponiLottoScadImmediata", bitProponiLottoScadImmediata)
            comm.Parameters.AddWithValue("@EcoContributo", bitEcoContributo)
            comm.Parameters.AddWithValue("@NotaStampaPieDiPagFatt", strNotaStampaPieDiPagFatt)
            comm.Parameters.AddWithValue("@NotaStampaNotaGenFatt", strNotaStampaNotaGenFatt)
            comm.Parameters.AddWithValue("@NotaStampaPieDiPagFattProf", strNotaStampaPieDiPagFattProf)
            comm.Parameters.AddWithValue("@NotaStampaNotaGenFattProf", strNotaStampaNotaGenFattProf)
            comm.Parameters.AddWithValue("@NotaStampaPieDiPagDDT", strNotaStampaPieDiPagDDT)
            comm.Parameters.AddWithValue("@NotaStampaNotaGenDDT", strNotaStampaNotaGenDDT)
            comm.Parameters.AddWithValue("@NotaStampaPieDiPagPrev", strNotaStampaPieDiPagPrev)
            comm.Parameters.AddWithValue("@NotaStampaNotaGenPrev", strNotaStampaNotaGenPrev)
            comm.Parameters.AddWithValue("@NotaStampaPieDiPagNC", strNotaStampaPieDiPagNC)
            comm.Parameters.AddWithValue("@NotaStampaNotaGenNC", strNotaStampaNotaGenNC)
            comm.Parameters.AddWithValue("@NotaStampaPieDiPagOrdineVen", strNotaStampaPieDiPagOrdineVen)
            comm.Parameters.AddWithValue("@NotaStampaNotaGenOrdineVen", strNotaStampaNotaGenOrdineVen)
            comm.Parameters.AddWithValue("@NotaStampaPieDiPagOrdineAcq", strNotaStampaPieDiPagOrdineAcq)
            comm.Parameters.AddWithValue("@NotaStampaNotaGenOrdineAcq", strNotaStampaNotaGenOrdineAcq)
            comm.Parameters.AddWithValue("@NotaStampaPieDiPagVB", strNotaStampaPieDiPagVB)
            comm.Parameters.AddWithValue("@NotaStampaNotaGenVB", strNotaStampaNotaGenVB)
            comm.Parameters.AddWithValue("@MovimentaArticoloQtaZero", bitMovimentaArticoloQtaZero)
            comm.Parameters.AddWithValue("@InFattcaricoInsPrzDaUltimaFatt", bitInFattcaricoInsPrzDaUltimaFatt)
            comm.Parameters.AddWithValue("@ImpostazScontiDettArtNeiDoc", strImpostazScontiDettArtNeiDoc)
            comm.Parameters.AddWithValue("@IDMagazzinoPredef", intIDMagPredef)
            comm.Parameters.AddWithValue("@IDCategoriaPredef", intIDcategPredef)
            comm.Parameters.AddWithValue("@IDUmPredef", intIDUMPredef)
            comm.Parameters.AddWithValue("@verificaInsCodFiscale", bitverificaInsCodFiscale)
            comm.Parameters.AddWithValue("@verificaInsPiva", bitverificaInsPiva)
            If strPathFileAllegati Is Nothing Then
                comm.Parameters.AddWithValue("@PathCartellaFileAllegati", "")
            Else
                comm.Parameters.AddWithValue("@PathCartellaFileAllegati", strPathFileAllegati)
            End If
            If strNumFattPA Is Nothing Then
                comm.Parameters.AddWithValue("@NumFattPA", "")
            Else
                comm.Parameters.AddWithValue("@NumFattPA", strNumFattPA)
            End If
            comm.Parameters.AddWithValue("@CentriDiCosto", bitCentriDiCosto)
            comm.Parameters.AddWithValue("@GeneraBarcode", bitGeneraBarcodeAutom)
            ' The RF numbering and its two notes are bound here, after the barcode flag. This is
            ' harmless because only the parameter names link them to the SET list.
            comm.Parameters.AddWithValue("@IDNumPredefRF", intIDNumPredefRF)
            comm.Parameters.AddWithValue("@NotaStampaPieDiPagRF", strNotaStampaPieDiPagRF)
            comm.Parameters.AddWithValue("@NotaStampaNotaGenRF", strNotaStampaNotaGenRF)

            ' As in the insert, ToString acts on the returned SqlParameter and is discarded, so a
            ' Nothing account code reaches execution as a null value and fails there.
            comm.Parameters.AddWithValue("@CodContoEBanca", strCodContoEBanca).ToString()
            comm.Parameters.AddWithValue("@CodContoUBanca", strCodContoUBanca).ToString()
            comm.Parameters.AddWithValue("@CodContoECassa", strCodContoECassa).ToString()
            comm.Parameters.AddWithValue("@CodContoUCassa", strCodContoUCassa).ToString()

            comm.Parameters.AddWithValue("@PathCartellaAllegatiDoc", strPathCartellaallegatiDoc).ToString()
            comm.Parameters.AddWithValue("@CopiaFileInCartellaPredefinita", bitCopiaFileAllegInCartella)
            comm.Parameters.AddWithValue("@UmPesoPredef", strUmPesoPredef).ToString()

            ''#Region "ESEGUO QUERY"
            conn.Open()

            ' The count is 0 when no row carries the current company ID. It is only printed to the
            ' console, and the method returns nothing either way.
            Dim intNumRows As Integer = comm.ExecuteNonQuery()
            Console.WriteLine("RowsAffected: {0}", intNumRows)

        End Using
    End Sub

    ''' <summary>
    ''' Decides whether a login is required at startup by checking, in order: DisabilitaPerSmart,
    ''' whether any settings row exists, whether any company is registered, and only then the stored
    ''' DBAttivaLogin bit. Any earlier check that blocks returns False without touching the later
    ''' ones.
    ''' </summary>
    Public Function SQL_VerificaLoginAttivo() As Boolean
        ' When DisabilitaPerSmart reports True, the answer is False before any database access.
        If DisabilitaPerSmart() = True Then
            Return False
        Else

            ' Passing Nothing makes the count cover the whole table. When the count query fails,
            ' its error reaches the caller instead of being read as 0.
            If SQL_ContaRecInTAB_PARAMETRI_(Nothing) = 0 Then 'se non c'è alloga ricordati che il primario che cerchi poi viene inserito
                Return False
            Else

                ' SQL_ContaNumRecord_AZIENDA is checked after the parameter count, so a settings
                ' table that has rows but no registered company still yields False.
                If SQL_ContaNumRecord_AZIENDA() = 0 Then
                    Return False
                Else
                    ' Call discards whatever this routine returns. It runs before the flag is
                    ' read, and this method never reads a value back from it.
                    Call SQL_PrimoIDAziendaRegistrato()
                    ' The query has no WHERE clause, so it reads DBAttivaLogin across all rows of
                    ' TAB_PARAMETRI rather than from the row of intIDAziendaCorrente. With a
                    ' single settings row, that row's bit decides the answer.
                    Return cl.sqlScalar_bit("SELECT DBAttivaLogin FROM TAB_PARAMETRI")
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Reads any integer setting of the current company by column name. For example, strNomeCampo =
    ''' "NumDecQta" with intIDAziendaCorrente = 3 builds SELECT NumDecQta FROM TAB_PARAMETRI WHERE
    ''' IDAzienda = '3'. The name goes into the text verbatim, so it must be an existing column
    ''' written exactly; a wrong name fails at execution and, through the Catch, yields 0.
    ''' </summary>
    Public Function SQL_ValoreIntabParametri(ByVal strNomeCampo As String) As Integer
        Dim StringaWhere As New StringBuilder

        ' This local Sql hides the module field of the same name, so this method leaves the
        ' getters' shared string unchanged.
        Dim Sql As String = "SELECT " & strNomeCampo & " FROM TAB_PARAMETRI WHERE IDAzienda = '" & intIDAziendaCorrente & "'"

        Dim intValore As Integer

        Dim conn As New SqlConnection(strConnServer)
        Dim comm As New SqlCommand(Sql, conn)
        Try
            conn.Open()

            ' ExecuteScalar runs once to test and once more to read, so the SELECT reaches the
            ' server twice. It returns Nothing when no row matches the company, which gives 0.
            If comm.ExecuteScalar = Nothing Then
                intValore = 0
            Else
                ' VB's implicit conversion turns the Object result into an Integer. A stored 3
                ' gives 3, and a bit column holding true gives -1, not 1. Text that is not numeric
                ' throws InvalidCastException, which the Catch swallows, leaving 0.
                intValore = comm.ExecuteScalar
            End If

            conn.Close()

        Catch ex As Exception

        Finally
            conn.Dispose()
        End Try

        ' Every failure path, from a connection that will not open to a bad column name, ends here
        ' with intValore at its default 0. That is the same value returned for a stored 0, so
        ' callers cannot use 0 to detect an error.
        Return intValore
    End Function

End Module
