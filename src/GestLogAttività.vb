Imports System.Data.SqlClient


''' <summary>
''' Values are set through the properties, and RegistraLog then writes them as one row of
''' Tab_LogAttività. InsDOc fills every field for a document event and calls RegistraLog itself.
''' </summary>
Public Class GestLogAttività

    Private _data As DateTime
Private _ora As String
Private _formInteressata As String
Private _operazioneEseguita As String
Private _utenteOperatore As String
Private _idUtente As Integer
Private _cassa As String
Private _idDocumento As Integer
Private _idArticolo As Integer
Private _idTipoDoc As Integer
    Private _ServizioRegLogAttivo As Boolean

    ' Proprietà
    Public Property ServizioRegLogAttivo As Boolean
        Get
            ' Every read replaces the stored value with the configured state of
            ' "chkAvviaRegLogAttività". A value assigned through the setter therefore does not
            ' survive the next read, and logging is really switched on or off by that
            ' configuration.
            _ServizioRegLogAttivo = Mod_CreaFileConfig._VisStatoCheckBox("chkAvviaRegLogAttività", "")
            Return _ServizioRegLogAttivo
        End Get
        Set(ByVal value As Boolean)
            _ServizioRegLogAttivo = value
        End Set
    End Property

    Public Property Data As DateTime
        Get
            Return _data
        End Get
        Set(value As DateTime)
            _data = value
        End Set
    End Property

    Public Property Ora As String
        Get
            Return _ora
        End Get
        Set(value As String)
            _ora = value
        End Set
    End Property

    Public Property FormInteressata As String
        Get
            Return _formInteressata
        End Get
        Set(value As String)
            _formInteressata = value
        End Set
    End Property

    Public Property OperazioneEseguita As String
        Get
            Return _operazioneEseguita
        End Get
        Set(value As String)
            _operazioneEseguita = value
        End Set
    End Property

    Public Property UtenteOperatore As String
        Get
            Return _utenteOperatore
        End Get
        Set(value As String)
            _utenteOperatore = value
        End Set
    End Property

    Public Property IDUtente As Integer
        Get
            Return _idUtente
        End Get
        Set(value As Integer)
            _idUtente = value
        End Set
    End Property

    Public Property Cassa As String
        Get
            Return _cassa
        End Get
        Set(value As String)
            _cassa = value
        End Set
    End Property

    Public Property IDDocumento As Integer
        Get
            Return _idDocumento
        End Get
        Set(value As Integer)
            _idDocumento = value
        End Set
    End Property

    Public Property IDArticolo As Integer
        Get
            Return _idArticolo
        End Get
        Set(value As Integer)
            _idArticolo = value
        End Set
    End Property

    Public Property IDTipoDoc As Integer
        Get
            Return _idTipoDoc
        End Get
        Set(value As Integer)
            _idTipoDoc = value
        End Set
    End Property

    ' Enum
    Public Enum Operazione
        ''' <summary>
        ''' InsDOc stores these members by name through ToString, for example
        ''' "Sincronizzazione_Dati", and not by number. Renaming a member changes the text written
        ''' to the log.
        ''' </summary>
        Creazione = 0
        VisualizzaModifica = 1
        Eliminazione = 2
        Salvataggio = 3
        Stampa = 4
        Sincronizzazione_Dati = 5
    End Enum

    ''' <summary>
    ''' Does nothing while logging is disabled. Otherwise it fills defaults for missing values and
    ''' inserts one row. Errors are shown in a message box and never thrown, so a logging failure
    ''' does not stop the caller.
    ''' </summary>
    Public Sub RegistraLog()
        If ServizioRegLogAttivo Then
            Dim query As String = "INSERT INTO Tab_LogAttività ([Data], [Ora], [FormInteressata], [OperazioneEseguita], [UtenteOperatore], [IDUtente], [Cassa], [IDDocumento], [IDArticolo], [IDTipoDoc]) " &
                              "VALUES (@Data, @Ora, @FormInteressata, @OperazioneEseguita, @UtenteOperatore, @IDUtente, @Cassa, @IDDocumento, @IDArticolo, @IDTipoDoc)"

            ' Inside this block UtenteOperatore is overwritten with NomeUtente from UTENTI for the
            ' current IDUtente. Any value set on it beforehand is discarded.
            Try
                ' Preparo data e ora corrente
                Dim dataCorrente As DateTime = Me.Data
                ' An unset Date is DateTime.MinValue (year 1), which is below the SQL datetime
                ' minimum of 1753. Such values are replaced by the current time so the insert does
                ' not fail.
                If dataCorrente = Nothing OrElse dataCorrente.Year < 1753 Then
                    dataCorrente = DateTime.Now
                End If

                ' Recupera NomeUtente dal database
                Me.UtenteOperatore = cl.sqlScalar_str("SELECT NomeUtente FROM UTENTI WHERE IDUtente = " & Me.IDUtente)

                ' Connessione al DB (chiamata direttamente in RegistraLog)
                Using conn As New SqlConnection(strConnServer())
                    Using cmd As New SqlCommand(query, conn)
                        cmd.Parameters.Add("@Data", SqlDbType.DateTime).Value = dataCorrente
                        ' The time is taken from the same dataCorrente as 24-hour text, for
                        ' example 14:05:09, so the Ora property is never written to the table.
                        cmd.Parameters.Add("@Ora", SqlDbType.NVarChar).Value = dataCorrente.ToString("HH:mm:ss")
                        ' Null strings are stored as empty strings, and only FormInteressata is
                        ' also trimmed.
                        cmd.Parameters.Add("@FormInteressata", SqlDbType.NVarChar).Value = If(Me.FormInteressata Is Nothing, "", Trim(Me.FormInteressata))
                        cmd.Parameters.Add("@OperazioneEseguita", SqlDbType.NVarChar).Value = If(Me.OperazioneEseguita Is Nothing, "", Me.OperazioneEseguita)
                        cmd.Parameters.Add("@UtenteOperatore", SqlDbType.NVarChar).Value = If(Me.UtenteOperatore Is Nothing, "", Me.UtenteOperatore)
                        cmd.Parameters.Add("@IDUtente", SqlDbType.Int).Value = Me.IDUtente
                        cmd.Parameters.Add("@Cassa", SqlDbType.NVarChar).Value = If(Me.Cassa Is Nothing, "", Me.Cassa)
                        cmd.Parameters.Add("@IDDocumento", SqlDbType.Int).Value = Me.IDDocumento
                        cmd.Parameters.Add("@IDArticolo", SqlDbType.Int).Value = Me.IDArticolo
                        cmd.Parameters.Add("@IDTipoDoc", SqlDbType.Int).Value = Me.IDTipoDoc

                        ' The connection is opened only after all parameters are bound, and both
                        ' Using blocks close it even when the insert fails.
                        conn.Open()
                        cmd.ExecuteNonQuery()
                    End Using
                End Using
            Catch ex As Exception
                ' Catches failures from the user lookup, the connection and the insert alike.
                MessageBox.Show("Errore in RegistraLog:" & vbCrLf & ex.Message, "Errore Log", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub


    ''' <summary>
    ''' Logs a document event. frmName only chooses the case. For example, frmName
    ''' "SincronizzazioneDati" with description "Fattura" gives operation "Sincronizzazione_Dati"
    ''' and form "INS - Fattura". Any other frmName gives "Creazione" and "Fattura".
    ''' </summary>
    Public Sub InsDOc(ByVal frmName As String, ByVal strDescrizioneDocumento As String, ByVal intIDTipoDoc As Integer, ByVal _IDCassaEmittente As String)
        Dim strOperazione As String
        Dim strFormInteressata As String

        If frmName = "SincronizzazioneDati" Then
            ' Caso speciale Sincronizzazione
            strOperazione = Operazione.Sincronizzazione_Dati.ToString
            strFormInteressata = "INS - " & If(strDescrizioneDocumento Is Nothing, "", strDescrizioneDocumento)
        Else
            ' Caso standard
            strOperazione = Operazione.Creazione.ToString
            strFormInteressata = If(strDescrizioneDocumento Is Nothing, "", strDescrizioneDocumento)
        End If


        ' The user is taken from the connected-user global, not from a parameter.
        Me.IDUtente = intIDUtenteConnesso
        Me.Cassa = If(_IDCassaEmittente Is Nothing, "", _IDCassaEmittente)
        Me.FormInteressata = strFormInteressata
        ' Setting the date here means RegistraLog records the time of this call.
        Me.Data = Date.Now
        ' ID ultimo documento registrato
        Me.IDDocumento = SQL_UltimoIDDocRegistrato(intIDTipoDoc, _IDCassaEmittente)
        ' IDDocumento, set just above, is read when this method runs: it is the latest document id
        ' for this type and cash point at that moment.
        Me.IDTipoDoc = intIDTipoDoc
        ' Zero marks that no article is involved.
        Me.IDArticolo = 0
        Me.OperazioneEseguita = strOperazione

        ' Still subject to ServizioRegLogAttivo. When logging is disabled, the properties are
        ' filled but nothing is written.
        RegistraLog()
    End Sub

End Class
