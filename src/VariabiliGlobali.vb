''' <summary>
''' Valori e oggetti condivisi da tutto il programma.
''' </summary>
Module VariabiliGlobali

    ' *************************************************************
    '        A C C E S S O   A I   D A T I
    ' *************************************************************

    ''' <summary>Helper SQL del programma (database dell'azienda corrente, o servizio web).</summary>
    Public cl As New SqlServerDatabase

    ''' <summary>Altro nome dello stesso helper SQL.</summary>
    Public ReadOnly Property DbSql As SqlServerDatabase
        Get
            Return cl
        End Get
    End Property

    Private _myServiceEvraLix As WSSincrEmpty.Service1

    ''' <summary>
    ''' Proxy del servizio di sincronizzazione tra sedi (modalità web); l'indirizzo viene dalle
    ''' impostazioni (ObveVik_WSSincrEmpty_Service1). Creato al primo uso.
    ''' </summary>
    Public ReadOnly Property myServiceEvraLix As WSSincrEmpty.Service1
        Get
            If _myServiceEvraLix Is Nothing Then _myServiceEvraLix = New WSSincrEmpty.Service1
            Return _myServiceEvraLix
        End Get
    End Property

    ''' <summary>True quando è attiva la sincronizzazione tra sedi (dati condivisi sul servizio web).</summary>
    Public bitModalitàWeb As Boolean

    ' *************************************************************
    '        A Z I E N D A ,   U T E N T E ,   S E L E Z I O N I
    ' *************************************************************

    Public intIDAziendaCorrente As Integer
    Public intIDUtenteConnesso As Integer
    Public strUtenteCorrente As String
    Public amministratore As Boolean
    ''' <summary>Esito della finestra di login.</summary>
    Public LoginOK As Boolean
    ''' <summary>Codice privilegi dell'utente connesso, letto da UTENTI in modalità web.</summary>
    Public _strCodePrivilegiWeb As String
    ''' <summary>Utente del documento o del movimento che si sta trattando.</summary>
    Public intIDUtente As Integer
    Public intIDCliente As Integer
    ''' <summary>ID della voce scelta in una finestra di ricerca o selezione.</summary>
    Public intElementoSel As Integer
    ''' <summary>Articoli scelti da inserire nel documento aperto (chiave = IDArticolo).</summary>
    Public CollectionArtInDoc As New Collection
    ''' <summary>Intervallo di date scelto in FiltraIntervalloDate e nei filtri per date.</summary>
    Public DataInizio As Date
    Public DataFine As Date
    ''' <summary>Risultato del calcolo del codice fiscale.</summary>
    Public Risposta As String
    ''' <summary>Percorso completo dell'ultimo PDF creato (allegato e-mail).</summary>
    Public Percorso_Nome_PDF As String
    ''' <summary>La finestra di scelta archivio lo mette a 2 per chiudere il programma.</summary>
    Public chiudiProgramma As Integer

    ' *************************************************************
    '        M O D U L I   E   V E R S I O N E   D E M O
    ' *************************************************************

    ''' <summary>0 = taglie e colori disattivato; 1 = attivato (secondo la licenza).</summary>
    Public ModuloTaglieEColori As Integer
    ''' <summary>0 = creazione FatturaPA non abilitata; 1 = abilitata.</summary>
    Public ModuloFatturaElettronica As Integer = 1
    ''' <summary>Limiti della versione di valutazione: tolti solo da un codice di licenza acquistato.</summary>
    Public verDemoLimitIns As Boolean = True
    ''' <summary>Numero massimo di record per tabella (e per tipo documento) nella versione di valutazione.</summary>
    Public Const numMaxInsVersDemo As Integer = 30

    ' *************************************************************
    '        F U N Z I O N I   C O M U N I
    ' *************************************************************

    ''' <summary>Data e ora correnti.</summary>
    Public Function DataNow() As Date
        Return Date.Now
    End Function

    Private _IconaProgramma As Icon

    ''' <summary>Icona delle finestre: quella dell'eseguibile, altrimenti l'icona di sistema.</summary>
    Public Function IconaProgramma() As Icon
        If _IconaProgramma Is Nothing Then
            Try
                _IconaProgramma = Icon.ExtractAssociatedIcon(Application.ExecutablePath)
            Catch ex As Exception
            End Try
            If _IconaProgramma Is Nothing Then _IconaProgramma = SystemIcons.Application
        End If
        Return _IconaProgramma
    End Function

    ''' <summary>File della guida in linea, nella cartella del programma.</summary>
    Public Function _PathGuida() As String
        Return IO.Path.Combine(My.Application.Info.DirectoryPath, "Guida.chm")
    End Function

    ''' <summary>Evidenzia il campo che riceve il focus.</summary>
    Public Sub YellowColor(ByVal ctrl As Control)
        ctrl.BackColor = Color.FromArgb(255, 255, 192)
    End Sub

    ''' <summary>Riporta al bianco il campo che perde il focus.</summary>
    Public Sub WhiteColor(ByVal ctrl As Control)
        ctrl.BackColor = Color.White
    End Sub

End Module
