Imports System.Data.SqlClient
Imports System.Text
''' <summary>
''' Dialog that copies records from the current company's database into other company databases
''' chosen from a grid. The caller sets TabOrigine and fills CollElemSelezionati with record IDs
''' before showing it. Load lists every AZIENDA row except the current archive, btnSeleziona ticks
''' rows, and btnCopia runs EseguiScript once per ticked archive, which hands off to CopiaAnagrafica
''' or CopiaArticoli. Each routine reaches a target database by replacing the current archive name
''' inside strConnServer() with the target NomeArchivio. Both advance ProgressBar1 through the
''' shared contarecord counter.
''' </summary>
Public Class CopiaInArchivi

    ''' <summary>
    ''' Record IDs to copy, filled by the caller. Each item is concatenated into the source SELECT
    ''' as IDAnagrafica or IDArticolo, and CopiaArticoli also passes it to AggiornaListini as an
    ''' Integer, so items must be numeric. Its Count also sizes the progress bar.
    ''' </summary>
    Public CollElemSelezionati As New Collection
    ''' <summary>
    ''' NomeArchivio values of the ticked grid rows. It is cleared and rebuilt on every Copia click,
    ''' so ticks removed between clicks are honoured.
    ''' </summary>
    Dim collAziendaSelezionate As New Collection
    ''' <summary>
    ''' Chooses the copy routine in EseguiScript by its exact text: "Anagrafica" copies contacts and
    ''' "Articoli" copies articles with their price lists. A value matching none of the cases still
    ''' goes through confirmation and progress but copies nothing.
    ''' </summary>
    Public TabOrigine As String
    Public intID As Integer
    Dim pathCartellaDBLocale As String
    ''' <summary>
    ''' Number of elements processed so far across all target archives, written straight into
    ''' ProgressBar1.Value. btnCopia_Click resets it to zero before the loop. It must stay within
    ''' Maximum, because ProgressBar rejects a larger Value with ArgumentOutOfRangeException.
    ''' </summary>
    Dim contarecord As Integer = 0

    ''' <summary>
    ''' Closes the dialog. Copies finished by earlier Copia clicks stay in place, since each insert
    ''' or update is executed and committed as its own statement.
    ''' </summary>
    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click

        Me.Close()
    End Sub

    ''' <summary>
    ''' The grid is filled only when the current archive name can be resolved. Otherwise the user is
    ''' told to update and the whole application ends.
    ''' </summary>
    Private Sub CopiaInArchivi_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If Len2(NomeArchivioCorrente) <> 0 Then
            PopolaDatagrid(NomeArchivioCorrente)
        Else
            MessageBox.Show("Eseguire l'Aggiornamento e riavviare il programma!", "", MessageBoxButtons.OK,
                       MessageBoxIcon.Information)

            ' Disposing the form inside its own Load and then calling Application.Exit ends the
            ' program, not just this dialog.
            Me.Dispose()
            Application.Exit()
        End If

    End Sub

    ''' <summary>
    ''' The current archive is the AZIENDA row with the lowest IDAzienda; for example, IDs 3, 7 and
    ''' 9 give the NomeArchivio of row 3. Two queries run on every call, and the copy routines call
    ''' this once per record to build target connection strings, so the lowest company must not
    ''' change during a copy.
    ''' </summary>
    Public Function NomeArchivioCorrente() As String

        ' Side effect: the shared intIDAziendaCorrente is overwritten with that lowest ID on every
        ' call.
        intIDAziendaCorrente = cl._sqlScalar_int("SELECT MIN(IDAzienda) AS UltimoID FROM AZIENDA", Nothing)

        ' The ID is concatenated as a quoted literal, and SQL Server converts it to the integer
        ' column type for the comparison.
        Return cl.sqlScalar_str("SELECT NomeArchivio FROM AZIENDA WHERE IDAzienda ='" & intIDAziendaCorrente & "'")

    End Function


    ''' <summary>
    ''' AutoGenerateColumns is off, so only the designer columns appear, each matched to data
    ''' through its DataPropertyName. The seleziona check box column has none, so it stays unbound
    ''' and its cells start empty. DataMember must equal the table name given to Fill in
    ''' DSAzienda_ArchivioBase.
    ''' </summary>
    Public Sub PopolaDatagrid(ByVal strArchivioCorrente As String)

        Dim ds As DataSet = DSAzienda_ArchivioBase(strArchivioCorrente)
        dgAziende.AutoGenerateColumns = False
        dgAziende.DataSource = ds
        dgAziende.DataMember = "AZIENDA"

    End Sub

    ''' <summary>
    ''' Loads every AZIENDA row except the current archive, so the source cannot be picked as a
    ''' target. The exclusion value comes from a fresh NomeArchivioCorrente call and travels as a
    ''' parameter. The DataSet table is named "AZIENDA" to match the grid's DataMember.
    ''' </summary>
    Public Function DSAzienda_ArchivioBase(strArchivioCorrente As String) As DataSet

        Dim strsql As String = "SELECT * FROM AZIENDA WHERE NomeArchivio <> @NomeArchivio"
        Dim strNomeArchivio As String = NomeArchivioCorrente()
        Dim cn As New SqlConnection(_connectStringAMDatabase())
        Dim da As New SqlDataAdapter(strsql, cn)
        da.SelectCommand.Parameters.AddWithValue("@NomeArchivio", strNomeArchivio)
        Dim ds As New DataSet()
        cn.Open()
        da.Fill(ds, "AZIENDA")
        cn.Close()

        Return ds

    End Function


    ''' <summary>
    ''' Toggles the tick on the row that holds the current cell. The RowCount guard stops the
    ''' handler when no other archive is listed and there is no current cell to read.
    ''' </summary>
    Private Sub btnSeleziona_Click(sender As Object, e As EventArgs) Handles btnSeleziona.Click

        If dgAziende.RowCount = 0 Then Exit Sub

        Dim intRiga As Integer = dgAziende.CurrentCell.RowIndex
        ' An unticked cell holds Nothing, which VB compares equal to False, so the first press on
        ' a fresh row ticks it.
        If dgAziende.Rows(intRiga).Cells("seleziona").Value = False Then
            dgAziende.Rows(intRiga).Cells("seleziona").Value = True
        Else
            dgAziende.Rows(intRiga).Cells("seleziona").Value = False
        End If

    End Sub

    ''' <summary>
    ''' Gathers the ticked archives, asks for confirmation, sizes the progress bar and copies into
    ''' each archive in turn on the UI thread. Each statement commits on its own, so a failure
    ''' partway leaves earlier archives and records already written.
    ''' </summary>
    Private Sub btnCopia_Click(sender As Object, e As EventArgs) Handles btnCopia.Click

        Dim strArchivioSelezionato As String
        collAziendaSelezionate.Clear()
        contarecord = 0


        For Each x As DataGridViewRow In dgAziende.Rows
            ' Columns are read by position: index 1 is seleziona and index 2 is NomeArchivio,
            ' following the designer's AddRange order, so reordering those columns changes what is
            ' read. An empty cell does not compare equal to True, so untouched rows are skipped.
            If x.Cells(1).Value = True Then
                strArchivioSelezionato = x.Cells(2).Value
                collAziendaSelezionate.Add(strArchivioSelezionato)
            End If

        Next

        ' Without a ticked archive, no confirmation is asked and nothing is copied.
        If collAziendaSelezionate.Count = 0 Then

            MessageBox.Show("Selezionare un Archivio", "Archivio non selezionato", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            Exit Sub

        End If


        ' The result is compared with vbNo and vbYes, whose numeric values (7 and 6) equal
        ' DialogResult.No and DialogResult.Yes.
        Dim rispostaConferma As String = MessageBox.Show("Procedere con l'operazione?", "Conferma esecuzione", MessageBoxButtons.YesNo)

        ' Declining shows a notice and leaves every target database untouched.
        If rispostaConferma = vbNo Then
            MessageBox.Show("Operazione Annullata!", "",
                       MessageBoxButtons.OK,
                       MessageBoxIcon.Information)
            Exit Sub
        End If

        If rispostaConferma = vbYes Then


            ' Maximum is archives times elements; for example, 2 archives and 5 selected records
            ' give 10, one step per record per archive. With no selected records, Maximum is 0 and
            ' the archive loop runs without copying anything.
            ProgressBar1.Visible = True
            ProgressBar1.Minimum = 0 ' set min value
            ProgressBar1.Value = ProgressBar1.Minimum
            ProgressBar1.Maximum = (collAziendaSelezionate.Count * CollElemSelezionati.Count)
            contarecord = 0


            ' Archives are processed strictly one after another, and each call finishes all
            ' selected records before the next archive starts.
            For Each ValoreSingolo In collAziendaSelezionate

                EseguiScript(ValoreSingolo)

            Next


            ' Shown only after every archive is done; the bar is then hidden again for the next
            ' run.
            MessageBox.Show("Operazione Conclusa!", "",
                       MessageBoxButtons.OK,
                       MessageBoxIcon.Information)

            ProgressBar1.Visible = False

        End If

    End Sub


    ''' <summary>
    ''' Routes the copy by TabOrigine. The archive name is passed on unchanged and turned into a
    ''' connection string inside the chosen routine.
    ''' </summary>
    Public Sub EseguiScript(NomeArchivioSelez As String)


        Select Case TabOrigine

            Case "Anagrafica"

                CopiaAnagrafica(NomeArchivioSelez)

            Case "Articoli"

                CopiaArticoli(NomeArchivioSelez)



            Case "Categorie"

                CopiaCategorie()


        End Select

    End Sub


    Public Function ConfermaCopiaRecord(intID As Integer, strNOmeArchivioSel As String) As Boolean


        Return True


    End Function

    ''' <summary>
    ''' For each selected ID, reads the full ANAGRAFICA row from the source database and writes it
    ''' to the target. The row is inserted when no target row shares its Piva (or its CodiceFiscale
    ''' when Piva is empty); otherwise the matching target rows are overwritten. Rows with neither
    ''' value are skipped, and IDAzienda is always replaced with the target's lowest IDAzienda.
    ''' </summary>
    Public Sub CopiaAnagrafica(ByVal strArchivioRicevente As String)

        For Each selezionato In CollElemSelezionati

            ' The ID is concatenated as a quoted literal, and one row is expected per ID. An ID
            ' matching nothing leaves the inner loop empty but still advances the progress bar.
            Dim StrSQLSelectSingolo As String = "SELECT * FROM ANAGRAFICA  " &
                                         "WHERE IDAnagrafica = '" & selezionato & "' " &
                                         " ORDER BY DescrizioneNominativo"
            Dim dsXimportare As New DataSet
            dsXimportare = cl._DataSet(StrSQLSelectSingolo, "ANAGRAFICA")

            For i = 0 To dsXimportare.Tables(0).Rows.Count - 1
                ' Text columns go through ToString, which turns DBNull into an empty string. The
                ' integer, decimal and boolean columns are converted directly, so a NULL in any of
                ' them throws InvalidCastException and ends the whole copy.
                Dim valCodice1 As String = dsXimportare.Tables(0).Rows(i)("Codice").ToString
                Dim valTipoContatto As Integer = dsXimportare.Tables(0).Rows(i)("TipoContatto").ToString
                Dim valIDTipologia As Integer = dsXimportare.Tables(0).Rows(i)("IDTipologia")
                Dim valIDNaturaGiuridica As Integer = dsXimportare.Tables(0).Rows(i)("IDNaturaGiuridica")
                Dim valDescrizioneNominativo1 As String = dsXimportare.Tables(0).Rows(i)("DescrizioneNominativo").ToString
                Dim valRiferimentoPersona As String = dsXimportare.Tables(0).Rows(i)("RiferimentoPersona").ToString
                Dim valRagSociale As String = dsXimportare.Tables(0).Rows(i)("RagSociale").ToString
                Dim valCognome As String = dsXimportare.Tables(0).Rows(i)("Cognome").ToString
                Dim valNome As String = dsXimportare.Tables(0).Rows(i)("Nome").ToString
                Dim valDataDiNascita As String = dsXimportare.Tables(0).Rows(i)("DataDiNascita").ToString
                Dim valComuneNascita As String = dsXimportare.Tables(0).Rows(i)("ComuneNascita").ToString
                Dim valIDStatoCivile As String = dsXimportare.Tables(0).Rows(i)("IDStatoCivile").ToString
                Dim valPiva1 As String = dsXimportare.Tables(0).Rows(i)("Piva").ToString
                Dim valCodiceFiscale1 As String = dsXimportare.Tables(0).Rows(i)("CodiceFiscale").ToString
                Dim valIndirizzo As String = dsXimportare.Tables(0).Rows(i)("Indirizzo").ToString
                Dim valCap As String = dsXimportare.Tables(0).Rows(i)("Cap").ToString
                Dim valCittà As String = dsXimportare.Tables(0).Rows(i)("Città").ToString
                Dim valProvincia As String = dsXimportare.Tables(0).Rows(i)("Provincia").ToString
                Dim valTelefono As String = dsXimportare.Tables(0).Rows(i)("Telefono").ToString
                Dim valTelefono2 As String = dsXimportare.Tables(0).Rows(i)("Telefono2").ToString
                Dim valCellulare1 As String = dsXimportare.Tables(0).Rows(i)("Cellulare").ToString
                Dim valFax As String = dsXimportare.Tables(0).Rows(i)("Fax").ToString
                Dim valEmail1 As String = dsXimportare.Tables(0).Rows(i)("Email").ToString
                Dim valSitoWeb As String = dsXimportare.Tables(0).Rows(i)("SitoWeb").ToString
                Dim valFax1 As String = dsXimportare.Tables(0).Rows(i)("Fax").ToString
                Dim valIDCodiceIVA As Integer = dsXimportare.Tables(0).Rows(i)("IDCodiceIVA")
                Dim bitSelezionataIVA As Boolean = dsXimportare.Tables(0).Rows(i)("SelezionataIVA")
                Dim valDescrizioneIVA As String = dsXimportare.Tables(0).Rows(i)("DescrizioneIVA").ToString
                Dim valNote As String = dsXimportare.Tables(0).Rows(i)("Note").ToString
                Dim valNazione As String = dsXimportare.Tables(0).Rows(i)("Nazione").ToString
                Dim valSconto As Decimal = dsXimportare.Tables(0).Rows(i)("Sconto")
                Dim valPasswordWeb As String = dsXimportare.Tables(0).Rows(i)("PasswordWeb").ToString
                Dim valSconto1 As Decimal = dsXimportare.Tables(0).Rows(i)("Sconto1")
                Dim valSconto2 As Decimal = dsXimportare.Tables(0).Rows(i)("Sconto2")
                Dim valSconto3 As Decimal = dsXimportare.Tables(0).Rows(i)("Sconto3")
                Dim bitDisabilita As Boolean = dsXimportare.Tables(0).Rows(i)("bitDisabilita")
                Dim bitIvaSospesa As Boolean = dsXimportare.Tables(0).Rows(i)("IvaSospesa")
                Dim bitCliente As Boolean = dsXimportare.Tables(0).Rows(i)("bitCliente")
                Dim bitFornitore As Boolean = dsXimportare.Tables(0).Rows(i)("bitFornitore")
                Dim valModDataProdLotto As Integer = dsXimportare.Tables(0).Rows(i)("ModDataProdLotto")
                Dim valPEC As String = dsXimportare.Tables(0).Rows(i)("PEC").ToString
                Dim valCodUfficioPA As String = dsXimportare.Tables(0).Rows(i)("CodUfficioPA").ToString
                Dim valTipoDocIdentità As String = dsXimportare.Tables(0).Rows(i)("TipoDocIdentità").ToString
                Dim valNumDocIdentità As String = dsXimportare.Tables(0).Rows(i)("NumDocIdentità").ToString

                ' Target connection string: every occurrence of the current archive name is
                ' replaced with the target name. For example, "...Initial Catalog=DittaA;..." with
                ' current DittaA and target DittaB becomes "...Initial Catalog=DittaB;...".
                ' Replace is case-sensitive, so the name must appear in strConnServer() exactly as
                ' stored in AZIENDA. Any other part of the string that contains the name is
                ' replaced too.
                Dim conntring2 = strConnServer().Replace(NomeArchivioCorrente(), strArchivioRicevente)


                ' Records with neither Piva nor CodiceFiscale are left out of the target entirely,
                ' although they still count for the progress bar.
                If Len2(valPiva1) <> 0 Or Len2(valCodiceFiscale1) <> 0 Then

                    ' False means no target row matched. The check also yields False when its
                    ' query fails (after showing the error), in which case an insert is attempted.
                    If SQL_VerEsistenzaPiva_E_CF_conDiversaConnessione(valPiva1, valCodiceFiscale1, conntring2) = False Then
                        'insert

                        Dim queryinsertanagrafica As String = "INSERT INTO ANAGRAFICA ([Codice],[IDAzienda], [TipoContatto], " &
                                                                  "[IDTipologia], [IDNaturaGiuridica], [DescrizioneNominativo], [RiferimentoPersona]," &
                                                                  "[RagSociale], [Cognome], [Nome], [DataDiNascita], [ComuneNascita], [IDStatoCivile], [Piva], " &
                                                                  "[CodiceFiscale], [Indirizzo], [Cap], [Città], [Provincia], [Telefono], " &
                                                                  "[Telefono2], [Cellulare], [Fax], [Email], [SitoWeb], [IDCodiceIVA], " &
                                                                  "[SelezionataIVA], [DescrizioneIVA], [Note], [Nazione], [Sconto], [PasswordWeb], " &
                                                                  "[Sconto1], [Sconto2], [Sconto3], [bitCliente],[bitFornitore], [ModDataProdLotto], [IvaSospesa],[bitDisabilita], " &
                                                                  "[PEC], [CodUfficioPA], [TipoDocIdentità], [NumDocIdentità]) " &
                                       "VALUES (@Codice, @IDAzienda, @TipoContatto, @IDTipologia, @IDNaturaGiuridica, @DescrizioneNominativo, " &
                                                "@RiferimentoPersona, @RagSociale, @Cognome, @Nome, @DataDiNascita, @ComuneNascita, @IDStatoCivile, @Piva, " &
                                                "@CodiceFiscale ,@Indirizzo, @Cap, @Città, @Provincia, @Telefono, @Telefono2 ,@Cellulare, @Fax, @Email, " &
                                                "@SitoWeb, @IDCodiceIVA, @SelezionataIVA, @DescrizioneIVA, @Note, @Nazione,@Sconto,@PasswordWeb,@Sconto1,@Sconto2,@Sconto3, @bitCliente, @bitFornitore, " &
                                                "@ModDataProdLotto, @IvaSospesa, @bitDisabilita, @PEC, @CodUfficioPA, @TipoDocIdentità, @NumDocIdentità) "

                        ' Each record gets its own connection, opened just before ExecuteNonQuery
                        ' and disposed by Using even when the insert throws.
                        Using conn4 As New SqlConnection(conntring2)
                            Dim sqlCmd4152 As New SqlCommand(queryinsertanagrafica, conn4)

                            ' IDAzienda is not taken from the source row. The target's lowest
                            ' IDAzienda is looked up per record, so the contact belongs to the
                            ' target company.
                            sqlCmd4152.Parameters.AddWithValue("@IDAzienda", SQL_IDAziendaCorrente_conDiversaConnessione(conntring2))
                            sqlCmd4152.Parameters.AddWithValue("@Codice", valCodice1)
                            sqlCmd4152.Parameters.AddWithValue("@TipoContatto", valTipoContatto)
                            sqlCmd4152.Parameters.AddWithValue("@IDTipologia", valIDTipologia)
                            sqlCmd4152.Parameters.AddWithValue("@IDNaturaGiuridica", valIDNaturaGiuridica)
                            sqlCmd4152.Parameters.AddWithValue("@DescrizioneNominativo", valDescrizioneNominativo1)
                            sqlCmd4152.Parameters.AddWithValue("@RiferimentoPersona", valRiferimentoPersona)
                            sqlCmd4152.Parameters.AddWithValue("@RagSociale", valRagSociale)
                            sqlCmd4152.Parameters.AddWithValue("@Cognome", valCognome)
                            sqlCmd4152.Parameters.AddWithValue("@Nome", valNome)
                            sqlCmd4152.Parameters.AddWithValue("@DataDiNascita", valDataDiNascita)
                            sqlCmd4152.Parameters.AddWithValue("@ComuneNascita", valComuneNascita)
                            sqlCmd4152.Parameters.AddWithValue("@IDStatoCivile", valIDStatoCivile)
                            sqlCmd4152.Parameters.AddWithValue("@Piva", valPiva1)
                            sqlCmd4152.Parameters.AddWithValue("@CodiceFiscale", valCodiceFiscale1)
                            sqlCmd4152.Parameters.AddWithValue("@Indirizzo", valIndirizzo)
                            sqlCmd4152.Parameters.AddWithValue("@Cap", valCap)
                            sqlCmd4152.Parameters.AddWithValue("@Città", valCittà)
                            sqlCmd4152.Parameters.AddWithValue("@Provincia", valProvincia)
                            sqlCmd4152.Parameters.AddWithValue("@Telefono", valTelefono)
                            sqlCmd4152.Parameters.AddWithValue("@Telefono2", valTelefono2)
                            sqlCmd4152.Parameters.AddWithValue("@Cellulare", valCellulare1)
                            sqlCmd4152.Parameters.AddWithValue("@Fax", valFax1)
                            sqlCmd4152.Parameters.AddWithValue("@Email", valEmail1)
                            sqlCmd4152.Parameters.AddWithValue("@SitoWeb", valSitoWeb)
                            sqlCmd4152.Parameters.AddWithValue("@IDCodiceIVA", valIDCodiceIVA)
                            sqlCmd4152.Parameters.AddWithValue("@SelezionataIVA", bitSelezionataIVA)
                            sqlCmd4152.Parameters.AddWithValue("@DescrizioneIVA", valDescrizioneIVA)
                            sqlCmd4152.Parameters.AddWithValue("@Note", valNote)
                            sqlCmd4152.Parameters.AddWithValue("@Nazione", valNazione)
                            sqlCmd4152.Parameters.AddWithValue("@Sconto", valSconto)
                            sqlCmd4152.Parameters.AddWithValue("@PasswordWeb", valPasswordWeb)
                            sqlCmd4152.Parameters.AddWithValue("@Sconto1", valSconto1)
                            sqlCmd4152.Parameters.AddWithValue("@Sconto2", valSconto2)
                            sqlCmd4152.Parameters.AddWithValue("@Sconto3", valSconto3)
                            sqlCmd4152.Parameters.AddWithValue("@bitDisabilita", bitDisabilita)
                            sqlCmd4152.Parameters.AddWithValue("@IvaSospesa", bitIvaSospesa)
                            sqlCmd4152.Parameters.AddWithValue("@bitCliente", bitCliente)
                            sqlCmd4152.Parameters.AddWithValue("@bitFornitore", bitFornitore)
                            sqlCmd4152.Parameters.AddWithValue("@ModDataProdLotto", valModDataProdLotto)
                            sqlCmd4152.Parameters.AddWithValue("@PEC", valPEC)
                            sqlCmd4152.Parameters.AddWithValue("@CodUfficioPA", valCodUfficioPA)
                            sqlCmd4152.Parameters.AddWithValue("@TipoDocIdentità", valTipoDocIdentità).ToString()
                            sqlCmd4152.Parameters.AddWithValue("@NumDocIdentità", valNumDocIdentità).ToString()
                            conn4.Open()
                            sqlCmd4152.ExecuteNonQuery()
                            conn4.Close()

                        End Using

                    Else

                        'UPDATE
                        Dim strFiltro As String
                        Dim strValoreFiltro As String

                        ' The filter column follows the same rules as the existence check, so the
                        ' update touches exactly the rows that were counted. Piva alone, or both
                        ' values present, filter on Piva; CodiceFiscale alone filters on
                        ' CodiceFiscale. For example, an empty Piva with a filled CodiceFiscale
                        ' gives "CodiceFiscale = @ValoreFiltro".
                        If Len2(valPiva1) <> 0 And Len2(valCodiceFiscale1) = 0 Then
                            strFiltro = "Piva = @ValoreFiltro"
                            strValoreFiltro = Trim(valPiva1)
                        ElseIf Len2(valPiva1) = 0 And Len2(valCodiceFiscale1) <> 0 Then
                            strFiltro = "CodiceFiscale = @ValoreFiltro"
                            strValoreFiltro = Trim(valCodiceFiscale1)
                        Else
                            strFiltro = "Piva = @ValoreFiltro"
                            strValoreFiltro = Trim(valPiva1)

                        End If

                        If Len2(strFiltro) <> 0 Then
                            ' Only the fixed filter text is concatenated; the value travels as
                            ' @ValoreFiltro. Every column is overwritten, including Codice and
                            ' IDAzienda. If several target rows share that Piva or CodiceFiscale,
                            ' all of them receive the same values.
                            Dim queryUpdategpAnagrafica As String = "UPDATE ANAGRAFICA SET [Codice] = @Codice ,[TipoContatto] =@TipoContatto ," &
                                                                   "[IDTipologia] = @IDTipologia ,[IDAzienda] = @IDAzienda ,[IDNaturaGiuridica] = @IDNaturaGiuridica ," &
                                                                   "[DescrizioneNominativo] = @DescrizioneNominativo ,[RiferimentoPersona] = @RiferimentoPersona ,[RagSociale] = @RagSociale ," &
                                                                   "[Cognome] = @Cognome ,[Nome] = @Nome ,[DataDiNascita] = @DataDiNascita ," &
                                                                   "[ComuneNascita] = @ComuneNascita ,[IDStatoCivile] = @IDStatoCivile ,[Piva] = @Piva ," &
                                                                   "[CodiceFiscale] = @CodiceFiscale ,[Indirizzo] = @Indirizzo ,[Cap] = @Cap ," &
                                                                   "[Città] = @Città ,[Provincia] = @Provincia ,[Telefono] = @Telefono ,[Telefono2] = @Telefono2 ," &
                                                                   "[Cellulare] = @Cellulare ,[Fax] = @Fax ,[Email] = @Email ,[SitoWeb] = @SitoWeb ," &
                                                                   "[IDCodiceIVA] = @IDCodiceIVA ,[SelezionataIVA] = @SelezionataIVA ,[DescrizioneIVA] = @DescrizioneIVA ," &
                                                                   "[Note] = @Note ,[Nazione] = @Nazione ,[Sconto] = @Sconto ,[PasswordWeb] = @PasswordWeb ," &
                                                                   "[Sconto1] = @Sconto1 ,[Sconto2] = @Sconto2 ,[Sconto3] = @Sconto3 ,[bitCliente] = @bitCliente ," &
                                                                   "[bitFornitore] = @bitFornitore ,[ModDataProdLotto] = @ModDataProdLotto ,[IvaSospesa] = @IvaSospesa ," &
                                                                   "[bitDisabilita] = @bitDisabilita ,[CodUfficioPA] = @CodUfficioPA ,[PEC] = @PEC ," &
                                                                   "[TipoDocIdentità] = @TipoDocIdentità ,[NumDocIdentità] = @NumDocIdentità " &
                                                                    "WHERE " & strFiltro


                            Using conn3 As New SqlConnection(conntring2)
                                Dim sqlCmd3521 As New SqlCommand(queryUpdategpAnagrafica, conn3)
                                sqlCmd3521.Parameters.AddWithValue("@IDAzienda", SQL_IDAziendaCorrente_conDiversaConnessione(conntring2))
                                sqlCmd3521.Parameters.AddWithValue("@Codice", valCodice1)
                                sqlCmd3521.Parameters.AddWithValue("@TipoContatto", valTipoContatto)
                                sqlCmd3521.Parameters.AddWithValue("@IDTipologia", valIDTipologia)
                                sqlCmd3521.Parameters.AddWithValue("@IDNaturaGiuridica", valIDNaturaGiuridica)
                                sqlCmd3521.Parameters.AddWithValue("@DescrizioneNominativo", valDescrizioneNominativo1)
                                sqlCmd3521.Parameters.AddWithValue("@RiferimentoPersona", valRiferimentoPersona)
                                sqlCmd3521.Parameters.AddWithValue("@RagSociale", valRagSociale)
                                sqlCmd3521.Parameters.AddWithValue("@Cognome", valCognome)
                                sqlCmd3521.Parameters.AddWithValue("@Nome", valNome)
                                sqlCmd3521.Parameters.AddWithValue("@DataDiNascita", valDataDiNascita)
                                sqlCmd3521.Parameters.AddWithValue("@ComuneNascita", valComuneNascita)
                                sqlCmd3521.Parameters.AddWithValue("@IDStatoCivile", valIDStatoCivile)
                                sqlCmd3521.Parameters.AddWithValue("@Piva", valPiva1)
                                sqlCmd3521.Parameters.AddWithValue("@CodiceFiscale", valCodiceFiscale1)
                                sqlCmd3521.Parameters.AddWithValue("@Indirizzo", valIndirizzo)
                                sqlCmd3521.Parameters.AddWithValue("@Cap", valCap)
                                sqlCmd3521.Parameters.AddWithValue("@Città", valCittà)
                                sqlCmd3521.Parameters.AddWithValue("@Provincia", valProvincia)
                                sqlCmd3521.Parameters.AddWithValue("@Telefono", valTelefono)
                                sqlCmd3521.Parameters.AddWithValue("@Telefono2", valTelefono2)
                                sqlCmd3521.Parameters.AddWithValue("@Cellulare", valCellulare1)
                                sqlCmd3521.Parameters.AddWithValue("@Fax", valFax1)
                                sqlCmd3521.Parameters.AddWithValue("@Email", valEmail1)
                                sqlCmd3521.Parameters.AddWithValue("@SitoWeb", valSitoWeb)
                                sqlCmd3521.Parameters.AddWithValue("@IDCodiceIVA", valIDCodiceIVA)
                                sqlCmd3521.Parameters.AddWithValue("@SelezionataIVA", bitSelezionataIVA)
                                sqlCmd3521.Parameters.AddWithValue("@DescrizioneIVA", valDescrizioneIVA)
                                sqlCmd3521.Parameters.AddWithValue("@Note", valNote)
                                sqlCmd3521.Parameters.AddWithValue("@Nazione", valNazione)
                                sqlCmd3521.Parameters.AddWithValue("@Sconto", valSconto)
                                sqlCmd3521.Parameters.AddWithValue("@PasswordWeb", valPasswordWeb)
                                sqlCmd3521.Parameters.AddWithValue("@Sconto1", valSconto1)
                                sqlCmd3521.Parameters.AddWithValue("@Sconto2", valSconto2)
                                sqlCmd3521.Parameters.AddWithValue("@Sconto3", valSconto3)
                                sqlCmd3521.Parameters.AddWithValue("@bitDisabilita", bitDisabilita)
                                sqlCmd3521.Parameters.AddWithValue("@IvaSospesa", bitIvaSospesa)
                                sqlCmd3521.Parameters.AddWithValue("@bitCliente", bitCliente)
                                sqlCmd3521.Parameters.AddWithValue("@bitFornitore", bitFornitore)
                                sqlCmd3521.Parameters.AddWithValue("@ModDataProdLotto", valModDataProdLotto)
                                sqlCmd3521.Parameters.AddWithValue("@PEC", valPEC)
                                sqlCmd3521.Parameters.AddWithValue("@CodUfficioPA", valCodUfficioPA)
                                sqlCmd3521.Parameters.AddWithValue("@TipoDocIdentità", valTipoDocIdentità).ToString()
                                sqlCmd3521.Parameters.AddWithValue("@NumDocIdentità", valNumDocIdentità).ToString()
                                ' The filter value is trimmed, as in the existence check, while
                                ' @Piva and @CodiceFiscale store the source values untrimmed.
                                sqlCmd3521.Parameters.AddWithValue("@ValoreFiltro", strValoreFiltro)

                                conn3.Open()
                                sqlCmd3521.ExecuteNonQuery()
                                conn3.Close()
                            End Using
                        End If
                    End If

                End If


            Next

            ' Advances once per selected ID, after its row has been inserted, updated or skipped,
            ' so within one archive the bar moves by exactly CollElemSelezionati.Count.
            contarecord += 1
            ProgressBar1.Value = contarecord


        Next


    End Sub

    ''' <summary>
    ''' For each selected ID, reads the ARTICOLI row from the source and inserts it into the target
    ''' only when neither its barcode nor its CodiceArticolo already exists there. After an insert,
    ''' the new target ID is looked up and the article's price lists are copied to it. Existing
    ''' target articles are never updated.
    ''' </summary>
    Public Sub CopiaArticoli(ByVal strArchivioSel As String)

        Dim StrSQLSelectSingolo As String
        Dim conntring2 As String


        For Each selezionato In CollElemSelezionati

            StrSQLSelectSingolo = "SELECT * FROM ARTICOLI  " &
                                        "WHERE IDArticolo = '" & selezionato & "' " &
                                        " ORDER BY Descrizione"

            Dim dsXimportare As DataSet
            dsXimportare = cl._DataSet(StrSQLSelectSingolo, "ARTICOLI")
            ' Same name substitution as in CopiaAnagrafica. The resulting string also decides, in
            ' AggiornaListini, which way price lists are copied.
            conntring2 = strConnServer().Replace(NomeArchivioCorrente(), strArchivioSel)
            ' One connection per selected ID, used only for the insert and closed after the row
            ' loop. The lookup helpers open their own connections with the same string.
            Using cnn0 As New SqlConnection(conntring2)
            cnn0.Open()

            Dim da0124 As New SqlDataAdapter
            Dim sqlCmd0124 As SqlCommand


            For i = 0 To dsXimportare.Tables(0).Rows.Count - 1

                ' These stay Nothing when the column is NULL. Both existence helpers then exit
                ' early and return False, so a missing barcode or code never blocks the insert.
                Dim valBarcode As String = Nothing
                Dim valCodiceArticolo As String = Nothing


                If dsXimportare.Tables(0).Rows(i)("Barcode") IsNot DBNull.Value Then
                    valBarcode = dsXimportare.Tables(0).Rows(i)("Barcode").ToString
                End If

                If dsXimportare.Tables(0).Rows(i)("CodiceArticolo") IsNot DBNull.Value Then
                    valCodiceArticolo = dsXimportare.Tables(0).Rows(i)("CodiceArticolo").ToString
                End If


                ' The flag is True when neither value exists in the target. For example, an absent
                ' barcode with a present code gives True And False = False, and the article is
                ' skipped. Both helpers always run, because And does not short-circuit. A failing
                ' code lookup returns False and counts as absent.
                Dim bitEsisteBarcodeoCodArt As Boolean = SQL_verEsistenzaBarcode_conDiversaConnessione(valBarcode, conntring2) = False And SQL_VerEsistenzaCodArt_conDiversaConnessione(valCodiceArticolo, conntring2) = False

                If bitEsisteBarcodeoCodArt Then


#Region "inserimento nuovo articolo"
                    Dim strInsert As String =
                                "INSERT INTO ARTICOLI ([IDAzienda], [CodiceArticolo], [CodiceArtSostituito], " &
                                       "[CodiceFornitore], [IDcategorie], [Descrizione], [UM], [IDCodiceIva] , " &
                                       "[PrezzoFornitore], [EcoContributo], [Barcode], [NoteArticolo] ,[QtàMinima], [Assemblato], [selezionato], [ProdottoSfuso], " &
                                       "[Finitura], [CodFinitura], [Misure] ,[Provvigione], [Sc1Art], [Sc2Art], [Sc3Art], " &
                                       "[CampoLibero1], [CampoLibero2] ,[PrezzoFornitoreIvato], [IDTipologiaArticolo],[AliquotaIva], [Peso],[PathFileImmagine],[UMPeso]) " &
                                "VALUES (@IDAzienda, @CodiceArticolo, @CodiceArtSostituito, @CodiceFornitore, @IDcategorie, " &
                                        "@Descrizione, @UM, @IDCodiceIva, @PrezzoFornitore, @EcoContributo, @Barcode, @NoteArticolo, @QtàMinima, " &
                                        "@Assemblato, @selezionato, @ProdottoSfuso, @Finitura, @CodFinitura, @Misure, " &
                                       "@Provvigione, @Sc1Art, @Sc2Art, @Sc3Art, @CampoLibero1, @CampoLibero2, " &
                                       "@PrezzoFornitoreIvato, @IDTipologiaArticolo, @AliquotaIva, @Peso, @PathFileImmagine, @UMPeso); " &
                                "SELECT CAST(SCOPE_IDENTITY() AS int)"

                    sqlCmd0124 = New SqlCommand(strInsert, cnn0)


                    sqlCmd0124.Parameters.AddWithValue("@IDAzienda", SQL_IDAziendaCorrente_conDiversaConnessione(conntring2))
                    sqlCmd0124.Parameters.AddWithValue("@CodiceArticolo", dsXimportare.Tables(0).Rows(i)("CodiceArticolo"))
                    ' Only CodiceArtSostituito and CodiceFornitore turn NULL into an empty string.
                    ' Every other column is passed as it is, so a NULL there goes out as
                    ' DBNull.Value and is stored as NULL.
                    If dsXimportare.Tables(0).Rows(i)("CodiceArtSostituito") Is DBNull.Value Then
                        sqlCmd0124.Parameters.AddWithValue("@CodiceArtSostituito", "")
                    Else
                        sqlCmd0124.Parameters.AddWithValue("@CodiceArtSostituito", dsXimportare.Tables(0).Rows(i)("CodiceArtSostituito"))
                    End If

                    If dsXimportare.Tables(0).Rows(i)("CodiceFornitore") Is DBNull.Value Then
                        sqlCmd0124.Parameters.AddWithValue("@CodiceFornitore", "")
                    Else
                        sqlCmd0124.Parameters.AddWithValue("@CodiceFornitore", dsXimportare.Tables(0).Rows(i)("CodiceFornitore"))
                    End If

                    ' The category is not carried over: every copied article gets IDcategorie 0 in
                    ' the target.
                    sqlCmd0124.Parameters.AddWithValue("@IDcategorie", 0)
                    sqlCmd0124.Parameters.AddWithValue("@Descrizione", dsXimportare.Tables(0).Rows(i)("Descrizione"))
                    sqlCmd0124.Parameters.AddWithValue("@UM", dsXimportare.Tables(0).Rows(i)("UM"))
                    sqlCmd0124.Parameters.AddWithValue("@IDCodiceIva", dsXimportare.Tables(0).Rows(i)("IDCodiceIva"))
                    sqlCmd0124.Parameters.AddWithValue("@PrezzoFornitore", dsXimportare.Tables(0).Rows(i)("PrezzoFornitore"))
                    sqlCmd0124.Parameters.AddWithValue("@EcoContributo", dsXimportare.Tables(0).Rows(i)("EcoContributo"))
                    sqlCmd0124.Parameters.AddWithValue("@Barcode", dsXimportare.Tables(0).Rows(i)("Barcode"))
                    sqlCmd0124.Parameters.AddWithValue("@NoteArticolo", dsXimportare.Tables(0).Rows(i)("NoteArticolo"))
                    sqlCmd0124.Parameters.AddWithValue("@QtàMinima", dsXimportare.Tables(0).Rows(i)("QtàMinima"))
                    sqlCmd0124.Parameters.AddWithValue("@Assemblato", dsXimportare.Tables(0).Rows(i)("Assemblato"))
                    sqlCmd0124.Parameters.AddWithValue("@selezionato", dsXimportare.Tables(0).Rows(i)("selezionato"))
                    sqlCmd0124.Parameters.AddWithValue("@ProdottoSfuso", dsXimportare.Tables(0).Rows(i)("ProdottoSfuso"))
                    sqlCmd0124.Parameters.AddWithValue("@Finitura", dsXimportare.Tables(0).Rows(i)("Finitura"))
                    sqlCmd0124.Parameters.AddWithValue("@CodFinitura", dsXimportare.Tables(0).Rows(i)("CodFinitura"))
                    sqlCmd0124.Parameters.AddWithValue("@Misure", dsXimportare.Tables(0).Rows(i)("Misure"))
                    sqlCmd0124.Parameters.AddWithValue("@Provvigione", dsXimportare.Tables(0).Rows(i)("Provvigione"))
                    sqlCmd0124.Parameters.AddWithValue("@Sc1Art", dsXimportare.Tables(0).Rows(i)("Sc1Art"))
                    sqlCmd0124.Parameters.AddWithValue("@Sc2Art", dsXimportare.Tables(0).Rows(i)("Sc2Art"))
                    sqlCmd0124.Parameters.AddWithValue("@Sc3Art", dsXimportare.Tables(0).Rows(i)("Sc3Art"))
                    sqlCmd0124.Parameters.AddWithValue("@CampoLibero1", dsXimportare.Tables(0).Rows(i)("CampoLibero1"))
                    sqlCmd0124.Parameters.AddWithValue("@CampoLibero2", dsXimportare.Tables(0).Rows(i)("CampoLibero2"))
                    sqlCmd0124.Parameters.AddWithValue("@PrezzoFornitoreIvato", dsXimportare.Tables(0).Rows(i)("PrezzoFornitoreIvato"))
                    sqlCmd0124.Parameters.AddWithValue("@IDTipologiaArticolo", dsXimportare.Tables(0).Rows(i)("IDTipologiaArticolo"))
                    sqlCmd0124.Parameters.AddWithValue("@AliquotaIva", dsXimportare.Tables(0).Rows(i)("AliquotaIva"))
                    sqlCmd0124.Parameters.AddWithValue("@Peso", dsXimportare.Tables(0).Rows(i)("Peso"))
                    sqlCmd0124.Parameters.AddWithValue("@PathFileImmagine", dsXimportare.Tables(0).Rows(i)("PathFileImmagine"))
                    sqlCmd0124.Parameters.AddWithValue("@UMPeso", dsXimportare.Tables(0).Rows(i)("UMPeso"))
                    ' The command is attached to the adapter's InsertCommand but run directly with
                    ' ExecuteScalar on the open cnn0; the adapter itself never fills or updates
                    ' anything.
                    da0124.InsertCommand = sqlCmd0124
                    Dim objNuovoIDArticolo As Object = da0124.InsertCommand.ExecuteScalar()


                    ' The new article's ID is the identity generated by this insert in the
                    ' target, returned by the same statement batch.
                    Dim intIDArticDestinazione As Integer = Convert.ToInt32(objNuovoIDArticolo)


                    ' selezionato is converted to Integer for the source article ID, so a
                    ' non-numeric ID throws InvalidCastException here, after the article has
                    ' already been inserted.
                    AggiornaListini(conntring2, strArchivioSel, selezionato, intIDArticDestinazione)


                    ' Inserted and skipped rows both advance the bar by one. A selected ID that
                    ' matches no source row is the only case that leaves it unmoved.
                    contarecord += 1
                    ProgressBar1.Value = contarecord
#End Region


                Else
                    contarecord += 1
                    ProgressBar1.Value = contarecord
                End If


            Next

            cnn0.Close()
            End Using

        Next

    End Sub

    ''' <summary>
    ''' Copies all TabListiniPrezzi rows of the source article to the destination article ID,
    ''' keeping every other column. When the connection string contains "Data Source=.\", rows are
    ''' read from the source and inserted one by one through SqlRegistraListino. Otherwise, a single
    ''' INSERT…SELECT runs on the target connection and reads the source table through a three-part
    ''' database name, so both databases must sit on the same server and the target login must be
    ''' able to read the source.
    ''' </summary>
    Public Sub AggiornaListini(ConnessionePerCopia As String, strArchivioSel As String, intIDart_DBFonte As Integer, intIDArt_DbDestinazione As Integer)

        Dim valIDListino As Integer
        Dim valPrezzo As Decimal
        Dim valpercRicarico As Decimal
        Dim valSconto1 As Single
        Dim valSconto2 As Single
        Dim valSconto3 As Single
        Dim valAggAutomDaPrzBase As Boolean
        Dim valPrezzoIvato As Decimal
        Dim valIDCodiceIva As Integer
        Dim valImportoFisso As Decimal
        Dim valIDPrzBase As Integer
        Dim bitManuale As Boolean
        Dim bitPrzBaseSelezionato As Boolean
        Dim valAliquotaIva As Decimal

        Dim conntring2 As String = ConnessionePerCopia

        ' This is a plain case-sensitive substring test. "Data Source=.\SQLEXPRESS" takes the
        ' first branch, while "data source=.\SQLEXPRESS" or "Data Source = .\SQLEXPRESS" fall to
        ' the INSERT…SELECT branch.
        If ConnessionePerCopia.Contains("Data Source=.\") = True Then

            Dim dsListinindxArt_DBFonte As New DataSet

            ' The source article ID is concatenated as a quoted literal, and each returned row
            ' becomes one insert in the target.
            dsListinindxArt_DBFonte = cl._DataSet("SELECT * FROM TabListiniPrezzi WHERE IDArticolo = '" & intIDart_DBFonte & "' ", "TabListiniPrezzi")


            For p = 0 To dsListinindxArt_DBFonte.Tables(0).Rows.Count - 1

                ' These are converted directly, so a NULL in any of them throws
                ' InvalidCastException and stops the copy after the article itself has already
                ' been inserted.
                valIDListino = dsListinindxArt_DBFonte.Tables(0).Rows(p)("IDListino")
                valPrezzo = dsListinindxArt_DBFonte.Tables(0).Rows(p)("Prezzo")
                valpercRicarico = dsListinindxArt_DBFonte.Tables(0).Rows(p)("percRicarico")
                valImportoFisso = dsListinindxArt_DBFonte.Tables(0).Rows(p)("ImportoFisso")
                ' The discounts are held as Single, and percRicarico is converted to Single in the
                ' call below. Single keeps about seven significant digits, so longer decimal
                ' values are rounded before being stored.
                valSconto1 = dsListinindxArt_DBFonte.Tables(0).Rows(p)("sconto1")
                valSconto2 = dsListinindxArt_DBFonte.Tables(0).Rows(p)("sconto2")
                valSconto3 = dsListinindxArt_DBFonte.Tables(0).Rows(p)("sconto3")
                valAggAutomDaPrzBase = dsListinindxArt_DBFonte.Tables(0).Rows(p)("AggAutomDaPrzBase")
                valPrezzoIvato = dsListinindxArt_DBFonte.Tables(0).Rows(p)("PrezzoIvato")
                valIDPrzBase = dsListinindxArt_DBFonte.Tables(0).Rows(p)("IDPrzBase")
                bitManuale = dsListinindxArt_DBFonte.Tables(0).Rows(p)("Manuale")
                bitPrzBaseSelezionato = dsListinindxArt_DBFonte.Tables(0).Rows(p)("PrzBaseSelezionato")
                valIDCodiceIva = dsListinindxArt_DBFonte.Tables(0).Rows(p)("IDCodiceIva")
                valAliquotaIva = dsListinindxArt_DBFonte.Tables(0).Rows(p)("AliquotaIva")


                ' Each row is inserted on its own connection. A failure is shown in a message box
                ' and the loop continues with the next price list.
                SqlRegistraListino(valIDListino, intIDArt_DbDestinazione, valPrezzo, Convert.ToSingle(valpercRicarico),
                             valSconto1, valSconto2, valSconto3, valAggAutomDaPrzBase, valPrezzoIvato, valIDCodiceIva, valImportoFisso, valIDPrzBase, bitManuale, bitPrzBaseSelezionato,
                             valAliquotaIva, ConnessionePerCopia
                             )

            Next p

        Else

            Using cnnLiin As New SqlConnection(conntring2)
            cnnLiin.Open()

            ' The destination ID is embedded as a quoted literal, and the source database name
            ' comes from NomeArchivioCorrente in brackets. IDListino, IDPrzBase and IDCodiceIva
            ' are copied unchanged, so in the target they refer to whatever rows carry those IDs
            ' there.
            Dim SQLCopiaListinidaArtfonteVersoArtdestinaz As String =
                "INSERT INTO TabListiniPrezzi ([IDListino],[IDArticolo],[Prezzo],[percRicarico],[sconto1],[sconto2],[sconto3],[AggAutomDaPrzBase] ," &
                "[PrezzoIvato],[IDCodiceIva],[ImportoFisso],[IDPrzBase]  ,[Manuale],[PrzBaseSelezionato],[AliquotaIva]) " &
                "SELECT [IDListino] ,'" & intIDArt_DbDestinazione & "',[Prezzo],[percRicarico],[sconto1],[sconto2],[sconto3],[AggAutomDaPrzBase] ," &
                "[PrezzoIvato],[IDCodiceIva],[ImportoFisso],[IDPrzBase] ,[Manuale],[PrzBaseSelezionato],[AliquotaIva] " &
                "FROM [" & NomeArchivioCorrente() & "].[dbo].[TabListiniPrezzi] " &
                "WHERE [" & NomeArchivioCorrente() & "].[dbo].[TabListiniPrezzi].IDArticolo ='" & intIDart_DBFonte & "'"

            Dim sqlcmdLiin As New SqlCommand(SQLCopiaListinidaArtfonteVersoArtdestinaz, cnnLiin)
            ' Errors here are not caught; they propagate through CopiaArticoli and EseguiScript to
            ' the Copia click handler.
            sqlcmdLiin.ExecuteNonQuery()
            cnnLiin.Close()
            End Using


        End If

    End Sub

    ''' <summary>
    ''' Inserts one price-list row on its own connection, with every value parameterised. Any
    ''' exception, including a connection failure, is reported in a message box and swallowed, so
    ''' the caller cannot tell whether the row was written.
    ''' </summary>
    Public Sub SqlRegistraListino(ByVal intIDListino As Integer, ByVal intIDArticolo As Integer, ByVal valPrezzo As Decimal, ByVal valpercRicarico As Single,
                             ByVal valSconto1 As Single, ByVal valSconto2 As Single, ByVal valSconto3 As Single, ByVal bitAggAutomDaPrzBase As Boolean,
                             ByVal valPrezzoIvato As Decimal, ByVal intIDCodiceIva As Integer, ByVal valImportoFisso As Decimal, ByVal intIDPrzBase As Integer, ByVal bitManuale As Boolean, ByVal bitPrzBaseSelezionato As Boolean,
                             ByVal valAliquotaIva As Decimal, ConnessionePerCopia As String
                                     )
        Dim strInsertListino As String = "INSERT INTO TabListiniPrezzi ([IDListino], [IDArticolo], [Prezzo], [percRicarico], [sconto1], [sconto2], [sconto3], [AggAutomDaPrzBase] ," &
                                          "[PrezzoIvato], [IDCodiceIva], [ImportoFisso], [IDPrzBase], [Manuale], [PrzBaseSelezionato], [AliquotaIva]) " &
                                          "VALUES (@IDListino, @IDArticolo, @Prezzo, @percRicarico, @sconto1, @sconto2, @sconto3, @AggAutomDaPrzBase, @PrezzoIvato, @IDCodiceIva, @ImportoFisso, @IDPrzBase, @Manuale," &
                                          " @PrzBaseSelezionato, @AliquotaIva)"


        Using conn0 As New SqlConnection(ConnessionePerCopia)
            Dim sqlCmd12 As New SqlCommand(strInsertListino, conn0)

            sqlCmd12.Parameters.AddWithValue("@IDListino", intIDListino)
            sqlCmd12.Parameters.AddWithValue("@IDArticolo", intIDArticolo)
            sqlCmd12.Parameters.AddWithValue("@Prezzo", valPrezzo)
            sqlCmd12.Parameters.AddWithValue("@percRicarico", valpercRicarico)
            sqlCmd12.Parameters.AddWithValue("@sconto1", valSconto1)
            sqlCmd12.Parameters.AddWithValue("@sconto2", valSconto2)
            sqlCmd12.Parameters.AddWithValue("@sconto3", valSconto3)
            sqlCmd12.Parameters.AddWithValue("@AggAutomDaPrzBase", bitAggAutomDaPrzBase)
            sqlCmd12.Parameters.AddWithValue("@PrezzoIvato", valPrezzoIvato)
            sqlCmd12.Parameters.AddWithValue("@IDCodiceIva", intIDCodiceIva)
            sqlCmd12.Parameters.AddWithValue("@ImportoFisso", valImportoFisso)
            sqlCmd12.Parameters.AddWithValue("@IDPrzBase", intIDPrzBase)
            sqlCmd12.Parameters.AddWithValue("@Manuale", bitManuale)
            sqlCmd12.Parameters.AddWithValue("@PrzBaseSelezionato", bitPrzBaseSelezionato)
            sqlCmd12.Parameters.AddWithValue("@AliquotaIva", valAliquotaIva)


            Try

                conn0.Open()
                Dim rowsAffected As Integer = sqlCmd12.ExecuteNonQuery
                ' The affected-row count is only written to the console.
                Console.WriteLine("RowsAffected: {0}", rowsAffected)

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        End Using

    End Sub

    ''' <summary>
    ''' Returns the highest IDArticolo in the database reached by the given connection string. On an
    ''' empty table, MAX returns NULL, Convert.ToInt32 throws on DBNull, the exception is caught and
    ''' 0 is returned. A failing connection likewise gives 0.
    ''' </summary>
    Public Function SQL_UltimoIDArticolo(ConnessionePerCopia As String) As Integer

        Dim MySQLStr As String = "SELECT MAX(IDArticolo) AS UltimoID FROM ARTICOLI "

        Dim Id As Integer
        Using conn12 As New SqlConnection(ConnessionePerCopia)
            Dim myCommand As New SqlCommand(MySQLStr, conn12)
            Try
                conn12.Open()
                Id = Convert.ToInt32(myCommand.ExecuteScalar())
            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try
        End Using
        Return Id

    End Function

    ''' <summary>
    ''' Returns True when at least one target ANAGRAFICA row shares the contact's key: Piva when
    ''' present, otherwise CodiceFiscale. For example, an empty Piva with a filled CodiceFiscale
    ''' counts rows by CodiceFiscale. The value is trimmed before matching.
    ''' </summary>
    Public Function SQL_VerEsistenzaPiva_E_CF_conDiversaConnessione(ByVal strPIva As String, ByVal strCF As String, connessioneDB As String) As Boolean

        Dim strsql As String
        Dim strValore As String = ""
        Dim SQLString As New StringBuilder
        Dim coutIDanagrafica As Integer = 0


        ' If both values are empty, strsql stays unassigned and the command has no text, so
        ' ExecuteScalar fails and the function shows the error and returns False. CopiaAnagrafica
        ' only calls it when at least one value is present.
        If Len2(strPIva) <> 0 And Len2(strCF) = 0 Then

            strsql = " SELECT COUNT(*) AS Conta FROM ANAGRAFICA WHERE Piva = @Valore"
            strValore = Trim(strPIva)
        ElseIf Len2(strPIva) = 0 And Len2(strCF) <> 0 Then
            strsql = " SELECT COUNT(*) AS Conta FROM ANAGRAFICA WHERE CodiceFiscale = @Valore"
            strValore = Trim(strCF)
        ElseIf Len2(strPIva) <> 0 And Len2(strCF) <> 0 Then

            ' With both values present, only Piva is checked, so a target row with the same
            ' CodiceFiscale but a different Piva is not found.
            strsql = " SELECT COUNT(*) AS Conta FROM ANAGRAFICA WHERE Piva = @Valore"
            strValore = Trim(strPIva)

        End If


        ' Using disposes the connection on every path, including the Return statements inside the
        ' Try.
        Using conncontaPIVA As New SqlConnection(connessioneDB)
            Dim sqlcmdcontaPIVA As New SqlCommand(strsql, conncontaPIVA)
            sqlcmdcontaPIVA.Parameters.AddWithValue("@Valore", strValore)
            Try
                conncontaPIVA.Open()

                coutIDanagrafica = Convert.ToInt32(sqlcmdcontaPIVA.ExecuteScalar())

                conncontaPIVA.Close()

                ' A COUNT is never negative, so on success one of these two returns is always
                ' taken. The function reaches its end only through the Catch, which leaves the
                ' default False.
                If coutIDanagrafica = 0 Then
                    Return False
                ElseIf coutIDanagrafica > 0 Then
                    Return True
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Using

    End Function

    ''' <summary>
    ''' Returns the lowest IDAzienda in the database reached by the given connection string, or 0
    ''' when AZIENDA is empty there.
    ''' </summary>
    Public Function SQL_IDAziendaCorrente_conDiversaConnessione(connessioneDB As String) As Integer

        Dim strsql As String = "SELECT MIN(IDAzienda) AS IDAzienda FROM AZIENDA "
        Dim i As Integer

        Dim cn As New SqlConnection(connessioneDB)
        Dim da As New SqlDataAdapter(strsql, cn)
        Dim ds As New DataSet()
        cn.Open()
        da.Fill(ds, "AZIENDA")
        cn.Close()

        ' MIN without GROUP BY always yields exactly one row, so this loop runs once and a NULL
        ' result maps to 0.
        For i = 0 To ds.Tables(0).Rows.Count - 1

            If ds.Tables(0).Rows(i)("IDAzienda") Is DBNull.Value Then
                SQL_IDAziendaCorrente_conDiversaConnessione = 0
            Else
                SQL_IDAziendaCorrente_conDiversaConnessione = ds.Tables(0).Rows(i)("IDAzienda")
            End If

        Next i
    End Function

    ''' <summary>
    ''' Returns True when the target ARTICOLI already holds the given CodiceArticolo.
    ''' </summary>
    Public Function SQL_VerEsistenzaCodArt_conDiversaConnessione(ByVal strCodArt As String, connessioneDB As String) As Boolean


        Dim SQLString As New StringBuilder

        ' Exit Function leaves the Boolean result at its default False, so an empty or Nothing
        ' code is treated as absent without any query.
        If Len2(strCodArt) = 0 Or strCodArt = Nothing Then

            Exit Function
        End If

        ' The trimmed code passes through Apici before being placed inside the quoted literal.
        Dim strsql As String = " SELECT COUNT(*) FROM ARTICOLI WHERE CodiceArticolo = '" & Trim(Apici(strCodArt)) & "'" & SQLString.ToString.Substring(0)

        Using Conn As New SqlConnection(connessioneDB)

            ' Any error, from opening the connection or from the query, is swallowed, and the
            ' function then returns its default False.
            Try

                Dim myCommand As New SqlCommand(strsql, Conn)
                Dim iReturnValue As Integer


                Conn.Open()
                iReturnValue = Convert.ToInt32(myCommand.ExecuteScalar())
                Conn.Close()



                If iReturnValue = 0 Then
                    SQL_VerEsistenzaCodArt_conDiversaConnessione = False
                Else

                    SQL_VerEsistenzaCodArt_conDiversaConnessione = True

                End If


            Catch ex As Exception
            End Try
        End Using

    End Function

    ''' <summary>
    ''' Returns True when the barcode already exists in the target, either on an article in ARTICOLI
    ''' or on a variant in BARCODE_VARIANTI. The first hit returns at once, and an empty or Nothing
    ''' barcode returns False without querying.
    ''' </summary>
    Public Function SQL_verEsistenzaBarcode_conDiversaConnessione(ByVal strBarcode As String, connessioneDB As String) As Boolean

        Dim SQLString As New StringBuilder

        If Len2(strBarcode) = 0 Or strBarcode = Nothing Then

            Exit Function
        End If

        Dim bitExistenzaBarcodeArticolo As Boolean
        Dim bitExistenzaBarcodeVariante As Boolean

        ' sqlScalar_bit turns the COUNT into a Boolean: 0 gives False and any other count gives
        ' True. Comparing that with 0 holds only for False. For example, a count of 3 becomes
        ' True, the comparison fails, and the barcode is reported as existing.
        If sqlScalar_bit(" SELECT COUNT(*) FROM ARTICOLI WHERE Barcode = '" & Trim(Apici(strBarcode)) & "'" & SQLString.ToString.Substring(0), connessioneDB) = 0 Then
            bitExistenzaBarcodeArticolo = False
        Else
            bitExistenzaBarcodeArticolo = True
            SQL_verEsistenzaBarcode_conDiversaConnessione = True
            Exit Function
        End If

        ' Variant barcodes are checked only after the article table found no match.
        If sqlScalar_bit(" SELECT COUNT(*) FROM BARCODE_VARIANTI WHERE Barcode = '" & Trim(Apici(strBarcode)) & "'" & SQLString.ToString.Substring(0), connessioneDB) = 0 Then
            bitExistenzaBarcodeVariante = False
        Else
            bitExistenzaBarcodeVariante = True
            SQL_verEsistenzaBarcode_conDiversaConnessione = True
            Exit Function
        End If

        ' This is reached only when both counts were zero, so it always returns False.
        If bitExistenzaBarcodeArticolo = False And bitExistenzaBarcodeVariante = False Then
            SQL_verEsistenzaBarcode_conDiversaConnessione = False
        Else
            SQL_verEsistenzaBarcode_conDiversaConnessione = True
        End If


    End Function

    Public Sub CopiaCategorie()

    End Sub


    ''' <summary>
    ''' Runs a scalar query on its own connection and returns the result as a Boolean. NULL gives
    ''' False, and a numeric result gives True when it is non-zero. Exceptions are not caught here
    ''' and reach the caller.
    ''' </summary>
    Public Function sqlScalar_bit(Comando As String, GetSetStrCnn As String) As Boolean

        Dim Conn As New SqlConnection(GetSetStrCnn)
        Conn.Open()

        Dim VarTmp As Boolean
        Dim sqlCmd As SqlCommand = Conn.CreateCommand()
        sqlCmd.CommandText = Comando

        ' When the first result is not NULL, the query runs a second time to read the value, so
        ' each call makes two round trips.
        If sqlCmd.ExecuteScalar Is DBNull.Value Then

            VarTmp = False

        Else

            VarTmp = sqlCmd.ExecuteScalar

        End If

        Conn.Close()

        Return VarTmp

    End Function


End Class
