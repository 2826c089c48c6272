Imports System.IO

''' <summary>
''' Identificativi hardware della macchina quando WMI non c'è (Mono, Linux): il numero di serie
''' del volume che contiene un percorso e l'identificativo della macchina. Su Windows con .NET i
''' chiamanti (_FVolumeHD, GetHddID) continuano a leggere WMI.
''' </summary>
Module IdentificativoMacchina

    ''' <summary>True quando il programma gira su Mono, dove le classi WMI non sono implementate.</summary>
    Public Function WmiAssente() As Boolean
        Return Type.GetType("Mono.Runtime") IsNot Nothing
    End Function

    ''' <summary>
    ''' Identificativo della macchina (/etc/machine-id, altrimenti /var/lib/dbus/machine-id), in
    ''' maiuscolo. Nothing se nessuno dei due file esiste.
    ''' </summary>
    Public Function IdMacchina() As String
        For Each percorso In {"/etc/machine-id", "/var/lib/dbus/machine-id"}
            Try
                If File.Exists(percorso) Then
                    Dim id As String = File.ReadAllText(percorso).Trim()
                    If id.Length > 0 Then Return id.ToUpperInvariant()
                End If
            Catch ex As Exception
            End Try
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Numero di serie (UUID del file system, come lo registra udev) del volume montato che
    ''' contiene percorso, senza trattini e in maiuscolo. Per il disco del programma
    ''' (usaIdMacchina True), se il volume non ne ha uno (file system virtuali, container) vale
    ''' l'identificativo della macchina. Senza alcun identificativo solleva un'eccezione, come la
    ''' lettura WMI che sostituisce, così nessun codice viene calcolato su un valore vuoto.
    ''' </summary>
    Public Function SerialeVolume(ByVal percorso As String, ByVal usaIdMacchina As Boolean) As String
        Dim seriale As String = SerialeDaUdev(DispositivoDelPercorso(percorso))
        If seriale Is Nothing AndAlso usaIdMacchina Then seriale = IdMacchina()
        If seriale Is Nothing Then
            Throw New InvalidOperationException("Numero di serie del volume non disponibile per " & percorso)
        End If
        Return seriale
    End Function

    ''' <summary>
    ''' "maggiore:minore" del dispositivo montato sul punto di mount più lungo che contiene
    ''' percorso, letto da /proc/self/mountinfo; Nothing se non si trova.
    ''' </summary>
    Private Function DispositivoDelPercorso(ByVal percorso As String) As String
        Try
            Dim pieno As String = Path.GetFullPath(percorso).Replace("\", "/")
            Dim migliore As String = Nothing
            Dim lunghezza As Integer = -1
            For Each riga In File.ReadAllLines("/proc/self/mountinfo")
                ' campi: id genitore maggiore:minore radice puntoDiMount ...
                Dim campi() As String = riga.Split(" "c)
                If campi.Length < 5 Then Continue For
                Dim mount As String = campi(4).Replace("\040", " ")
                Dim contiene As Boolean = mount = "/" OrElse pieno = mount OrElse pieno.StartsWith(mount & "/")
                If contiene AndAlso mount.Length > lunghezza Then
                    lunghezza = mount.Length
                    migliore = campi(2)
                End If
            Next
            Return migliore
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>UUID del file system del dispositivo (ID_FS_UUID nei dati di udev), o Nothing.</summary>
    Private Function SerialeDaUdev(ByVal dispositivo As String) As String
        If dispositivo Is Nothing Then Return Nothing
        Try
            Dim datiUdev As String = "/run/udev/data/b" & dispositivo
            If Not File.Exists(datiUdev) Then Return Nothing
            For Each riga In File.ReadAllLines(datiUdev)
                If riga.StartsWith("E:ID_FS_UUID=") Then
                    Dim uuid As String = riga.Substring("E:ID_FS_UUID=".Length).Replace("-", "").Trim()
                    If uuid.Length > 0 Then Return uuid.ToUpperInvariant()
                End If
            Next
        Catch ex As Exception
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Codice identificativo di questa macchina (CodAttivazioneDemo): l'hash del numero di serie
    ''' del volume da cui _GenCod deriva i codici di sblocco, da comunicare per l'acquisto. Senza
    ''' numero di serie (chiavetta USB della licenza assente) solleva un'eccezione.
    ''' </summary>
    Public Function CodiceIdentificativoMacchina() As String
        Dim seriale As String = _FVolumeHD()
        If Len2(seriale) = 0 Then Throw New InvalidOperationException("Numero di serie del volume della licenza non disponibile.")
        Return _F(seriale, 8, Nothing)
    End Function

End Module
