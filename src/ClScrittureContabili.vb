Imports System.Data.SqlClient

Partial Public Class ClScrittureContabili
    ''' <summary>
    ''' Each private field backs one public property and, in RegIn_TabLibroGiornale, one column of a
    ''' TabLibroGiornale row, so a single instance is filled in and then written as one journal
    ''' line; DelIn_TabLIbroGiornale reads only _IDDocumento.
    ''' </summary>
    Private _Tipologia As String
    Private _NProgr As String
    Private _Anno As Integer
    Private _DataReg As Date
    Private _IDAnagrafica As Integer
    Private _IDConto As Integer
    Private _CodConto As String
    Private _DescrizioneConto As String
    Private _Dare As Decimal
    Private _Avere As Decimal
    Private _DescrizioneMovimento As String
    Private _IDDocumento As Integer
    Private _DataDoc As Date
    Private _RagioneSociale As String
    Private _SezioneBilancio As String
    ''' <summary>
    ''' Only RegIn_TabLibroGiornale reads this field, where it is bound to the IDCausale column.
    ''' </summary>
    Private _IDCausale As Integer

    ''' <summary>
    ''' Tipologia del Bilncio: Attivo-Passivo
    ''' </summary>
    Public Const PA = "STATO PATRIMONIALE ATTIVO"
    ''' <summary>
    ''' PA, PP and EC are plain text labels for the balance sheet sections; nothing in this class
    ''' reads them.
    ''' </summary>
    Public Const PP = "STATO PATRIMONIALE PASSIVO"
    Public Const EC = "CONTO ECONOMICO"


    ''' <summary>
    ''' ID DEL CONTO CORRISPONDENTE ( TabLibroGiornale )
    ''' </summary>
    Property IDCausale() As Integer
        Get
            Return Me._IDCausale
        End Get
        Set(ByVal Value As Integer)
            Me._IDCausale = Value
        End Set
    End Property

    ''' <summary>
    ''' Tipologia di documento: Fatture: 'FA' , Contabilita': 'CO' etc ( TabLibroGiornale.Tipologia )
    ''' </summary>
    Property Tipologia() As String
        Get
            Return Me._Tipologia
        End Get
        Set(ByVal Value As String)
            Me._Tipologia = Value
        End Set
    End Property


    ''' <summary>
    ''' Il Numero progressivo (Fatture: Progr. )  ( TabLibroGiornale.NProgr )
    ''' </summary>
    Property NProgr() As String
        Get
            Return Me._NProgr
        End Get
        Set(ByVal Value As String)
            Me._NProgr = Value
        End Set
    End Property

    ''' <summary>
    ''' Anno di appartenza del documento ( TabLibroGiornale.Anno )
    ''' </summary>
    Property Anno() As Integer
        Get
            Return Me._Anno
        End Get
        Set(ByVal Value As Integer)
            Me._Anno = Value
        End Set
    End Property

    ''' <summary>
    ''' Data della registrazione ( TabLibroGiornale.DataReg )
    ''' </summary>
    Property DataReg() As Date
        Get
            Return Me._DataReg
        End Get
        Set(ByVal Value As Date)
            Me._DataReg = Value
        End Set
    End Property

    ''' <summary>
    ''' ID  Anagrafica/Ditta/Fornitore ( TabLibroGiornale.IDAnagrafica )
    ''' </summary>
    Property IDAnagrafica() As Integer
        Get
            Return Me._IDAnagrafica
        End Get
        Set(ByVal Value As Integer)
            Me._IDAnagrafica = Value
        End Set
    End Property

    ''' <summary>
    ''' Id del Conto ( TabLibroGiornale.IDConto )
    ''' </summary>
    Property IDConto() As Integer
        Get
            Return Me._IDConto
        End Get
        Set(ByVal Value As Integer)
            Me._IDConto = Value
        End Set
    End Property

    ''' <summary>
    ''' Codice del Conto ( TabLibroGiornale.CodConto )
    ''' </summary>
    Property CodConto() As String
        Get
            Return Me._CodConto
        End Get
        Set(ByVal Value As String)
            Me._CodConto = Value
        End Set
    End Property

    ''' <summary>
    ''' Nome del Conto ( TabLibroGiornale.DescrizioneConto )
    ''' </summary>
    Property DescrizioneConto() As String
        Get
            Return Me._DescrizioneConto
        End Get
        Set(ByVal Value As String)
            Me._DescrizioneConto = Value
        End Set
    End Property

    ''' <summary>
    ''' Importo in Dare 
    ''' </summary>
    Property Dare() As String
        Get
            ' The getter turns the Decimal into a String through Visual Basic's implicit
            ' conversion, so callers get text such as "120.50" in the current culture's format.
            Return Me._Dare
        End Get
        Set(ByVal Value As String)
            ' The setter converts the incoming String to Decimal implicitly; text that does not
            ' parse as a number, such as "abc", throws an InvalidCastException here rather than at
            ' insert time.
            Me._Dare = Value
        End Set
    End Property

    ''' <summary>
    ''' Importo in Avere
    ''' </summary>
    Property Avere() As String
        Get
            ' The getter and setter convert between String and Decimal exactly as Dare does, so
            ' the same parsing rule applies to credit amounts.
            Return Me._Avere
        End Get
        Set(ByVal Value As String)
            Me._Avere = Value
        End Set
    End Property

    ''' <summary>
    ''' Descrizione del Movimento ( TabLibroGiornale.DescrizioneMovimento )
    ''' </summary>
    Property DescrizioneMovimento() As String
        Get
            Return Me._DescrizioneMovimento
        End Get
        Set(ByVal Value As String)
            Me._DescrizioneMovimento = Value
        End Set
    End Property

    ''' <summary>
    ''' Id del Documento DB ( TabLibroGiornale.IDDocumento )
    ''' </summary>
    Property IDDocumento() As Integer
        Get
            Return Me._IDDocumento
        End Get
        Set(ByVal Value As Integer)
            Me._IDDocumento = Value
        End Set
    End Property

    ''' <summary>
    ''' Data del Documento DB  ( TabLibroGiornale.DataDoc )
    ''' </summary>
    Property DataDoc() As Date
        Get
            Return Me._DataDoc
        End Get
        Set(ByVal Value As Date)
            Me._DataDoc = Value
        End Set
    End Property

    ''' <summary>
    ''' Ragione sociale del'Anagrafica associata (( TabLibroGiornale.RagioneSociale )
    ''' </summary>
    Property RagioneSociale() As String
        Get
            Return Me._RagioneSociale
        End Get
        Set(ByVal Value As String)
            Me._RagioneSociale = Value
        End Set
    End Property

    ''' <summary>
    ''' Sezione della scrittura ( TabLibroGiornale.SezioneBilancio )
    ''' </summary>
    Property SezioneBilancio() As String
        Get
            Return Me._SezioneBilancio
        End Get
        Set(ByVal Value As String)
            Me._SezioneBilancio = Value
        End Set
    End Property

    ''' <summary>
    ''' Removes every TabLibroGiornale row that shares the current IDDocumento, so all the debit and
    ''' credit lines of one document go in a single statement; no other property is used. Exceptions
    ''' are not caught here and reach the caller.
    ''' </summary>
    Public Sub DelIn_TabLIbroGiornale()

        Using connection As New SqlConnection(DB_connessione.strConnServer)
            Using command As New SqlCommand("DELETE FROM TabLibroGiornale WHERE IDDocumento=@IDDocumento", connection)
                ' The document id is passed as a parameter, not concatenated into the SQL text, so
                ' an IDDocumento of 0 simply matches rows stored with 0.
                command.Parameters.AddWithValue("@IDDocumento", IDDocumento)

                connection.Open()
                ' The DELETE runs when ExecuteReader is called; a DELETE produces no result set,
                ' so the loop body that prints two columns does not execute.
                Using reader As SqlDataReader = command.ExecuteReader()
                    Do While reader.Read()
                        Console.WriteLine(String.Format("{0}, {1}", reader(0), reader(1)))
                    Loop
                End Using

            End Using
        End Using

    End Sub

    ''' <summary>
    ''' Inserts the current property values as one new journal line. Any failure is shown to the
    ''' user in a message box and then rethrown, so the caller knows the row was not written.
    ''' </summary>
    Public Sub RegIn_TabLibroGiornale()
        ' The column list and the VALUES list must stay in the same order, but the parameters
        ' below are matched by name, so the order of the AddWithValue calls does not matter.
        Dim sql As String = "INSERT INTO TabLibroGiornale " &
                            " ([Tipologia],[IDCausale], [NProgr],[Anno],[DataReg],[IDAnagrafica],[IDConto],[CodConto],[DescrizioneConto],[Dare],[Avere],[DescrizioneMovimento],[IDDocumento],[DataDoc],[RagioneSociale],[SezioneBilancio])" &
                            " VALUES " &
                            " (@Tipologia, @IDCausale, @NProgr,@Anno,@DataReg,@IDAnagrafica,@IDConto,@CodConto,@DescrizioneConto,@Dare,@Avere,@DescrizioneMovimento,@IDDocumento,@DataDoc,@RagioneSociale,@SezioneBilancio)"

        ' The Using block disposes the connection even when Open or ExecuteNonQuery throws before
        ' Close is reached.
        Using connection As New SqlConnection(DB_connessione.strConnServer)

            Dim command As New SqlCommand(sql, connection)

            ' Tipologia, NProgr, CodConto, DescrizioneConto and SezioneBilancio are passed exactly
            ' as they are, so callers must set them before calling; only the movement description
            ' and the company name get a fallback.
            command.Parameters.AddWithValue("@Tipologia", Me._Tipologia)
            command.Parameters.AddWithValue("@NProgr", Me._NProgr)
            ' DataReg and DataDoc are Date values; if a caller never sets them, they are sent as
            ' DateTime.MinValue.
            command.Parameters.AddWithValue("@Anno", Me._Anno)
            command.Parameters.AddWithValue("@DataReg", Me._DataReg)
            command.Parameters.AddWithValue("@IDAnagrafica", Me._IDAnagrafica)
            command.Parameters.AddWithValue("@IDConto", Me._IDConto)
            command.Parameters.AddWithValue("@CodConto", Me._CodConto)
            command.Parameters.AddWithValue("@DescrizioneConto", Me._DescrizioneConto)
            command.Parameters.AddWithValue("@Dare", Me._Dare)
            command.Parameters.AddWithValue("@Avere", Me._Avere)
            ' A movement description that was never set is stored as an empty string instead of
            ' being sent as Nothing.
            If Me._DescrizioneMovimento Is Nothing Then
                command.Parameters.AddWithValue("@DescrizioneMovimento", "")
            Else
                command.Parameters.AddWithValue("@DescrizioneMovimento", Me._DescrizioneMovimento)
            End If
            command.Parameters.AddWithValue("@IDDocumento", Me._IDDocumento)
            command.Parameters.AddWithValue("@DataDoc", Me._DataDoc)
            ' The same empty-string fallback applies to RagioneSociale, for lines that have no
            ' linked customer or supplier name.
            If Me._RagioneSociale Is Nothing Then
                command.Parameters.AddWithValue("@RagioneSociale", "")
            Else
                command.Parameters.AddWithValue("@RagioneSociale", Me._RagioneSociale)
            End If
            command.Parameters.AddWithValue("@SezioneBilancio", Me._SezioneBilancio)
            command.Parameters.AddWithValue("@IDCausale", Me._IDCausale)
            Try
                connection.Open()
                ' ExecuteNonQuery returns the number of inserted rows, normally 1 for this
                ' single-row INSERT, and that number is only written to the console.
                Dim rowsAffected As Integer = command.ExecuteNonQuery()
                Console.WriteLine("RowsAffected: {0}", rowsAffected)
                connection.Close()
            Catch e As Exception
                ' The exception text is shown, then the error is rethrown to the caller; it is not
                ' logged anywhere else.
                MessageBox.Show(e.Message)
                Throw
            End Try
        End Using

    End Sub

    ''' <summary>
    ''' Looks up the account configured for the 'Vendita merce' role in TabContiPredefiniti. The
    ''' other id functions below follow the same pattern with a different role label, and each one
    ''' queries the database again on every call.
    ''' </summary>
    Public Function idVenditaMerce() As Integer

        ' The role label is a literal in the query, so it must match the OperazioneAssociata text
        ' stored in TabContiPredefiniti, or the lookup will not find that row.
        idVenditaMerce = cl._sqlScalar_int("SELECT IDConto FROM TabContiPredefiniti WHERE OperazioneAssociata ='Vendita merce'", Nothing)

    End Function

    Public Function idAcquistoMerce() As Integer

        idAcquistoMerce = cl._sqlScalar_int("SELECT IDConto FROM TabContiPredefiniti WHERE OperazioneAssociata ='Acquisto merce'", Nothing)

    End Function

    ''' <summary>
    ''' The bank and cash lookups return the default accounts configured for those roles, not an
    ''' account chosen per transaction.
    ''' </summary>
    Public Function idContoBancaPredefinito() As Integer

        idContoBancaPredefinito = cl._sqlScalar_int("SELECT IDConto FROM TabContiPredefiniti WHERE OperazioneAssociata ='Conto Banca predefinito'", Nothing)
    End Function

    Public Function idContoCassaPredefinito() As Integer

        idContoCassaPredefinito = cl._sqlScalar_int("SELECT IDConto FROM TabContiPredefiniti WHERE OperazioneAssociata ='Conto Cassa predefinito'", Nothing)
    End Function

    ''' <summary>
    ''' 'Iva da ricevere' and 'Iva da versare' are two separate roles, so the purchase side and the
    ''' sales side of the tax can point to different accounts.
    ''' </summary>
    Public Function idIvaDaRicevere() As Integer

        idIvaDaRicevere = cl._sqlScalar_int("SELECT IDConto FROM TabContiPredefiniti WHERE OperazioneAssociata ='Iva da ricevere'", Nothing)

    End Function


    Public Function idIvaDaVersare() As Integer

        idIvaDaVersare = cl._sqlScalar_int("SELECT IDConto FROM TabContiPredefiniti WHERE OperazioneAssociata ='Iva da versare'", Nothing)

    End Function

    ''' <summary>
    ''' Returns the account configured for the 'Credito verso cliente' role; the customer or
    ''' supplier on a journal line is carried separately in IDAnagrafica and RagioneSociale.
    ''' </summary>
    Public Function idCreditoVsCliente() As Integer

        idCreditoVsCliente = cl._sqlScalar_int("SELECT IDConto FROM TabContiPredefiniti WHERE OperazioneAssociata ='Credito verso cliente'", Nothing)
    End Function
    ''' <summary>
    ''' Like idCreditoVsCliente, this returns one configured account for the 'Debito verso
    ''' fornitore' role, not an account per supplier.
    ''' </summary>
    Public Function idDebitoVsFornitore() As Integer

        idDebitoVsFornitore = cl._sqlScalar_int("SELECT IDConto FROM TabContiPredefiniti WHERE OperazioneAssociata ='Debito verso fornitore'", Nothing)

    End Function
    Public Function idRitenutaAccontoDaVersare() As Integer

        idRitenutaAccontoDaVersare = cl._sqlScalar_int("SELECT IDConto FROM TabContiPredefiniti WHERE OperazioneAssociata ='Ritenuta acconto da versare'", Nothing)

    End Function

    ''' <summary>
    ''' The function name ends in Predef, but the label it looks up is 'Corrispettivi di vendita',
    ''' and that label is the one that has to match the table.
    ''' </summary>
    Public Function idCorrispettiviVenditaPredef() As Integer

        idCorrispettiviVenditaPredef = cl._sqlScalar_int("SELECT IDConto FROM TabContiPredefiniti WHERE OperazioneAssociata ='Corrispettivi di vendita'", Nothing)

    End Function
    ''' <summary>
    ''' The function is named idSpeseAccessorie, but the role it queries is 'Spese Varie', so any
    ''' change to the label in the table must be made here too.
    ''' </summary>
    Public Function idSpeseAccessorie() As Integer

        idSpeseAccessorie = cl._sqlScalar_int("SELECT IDConto FROM TabContiPredefiniti WHERE OperazioneAssociata ='Spese Varie'", Nothing)

    End Function
End Class
