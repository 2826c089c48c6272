Imports System.Security.Cryptography
Imports System.Text

Module AttivaSoftwareSuPenDrive
    Class AttivaSoftwareS
        Private _UserName As String

        Private _CodeLength As Short = 16
        Private _DerivingIterations As Short = 5

        Private _SaltBytes() As Byte

        Private _Code As String

        Public Property UserName() As String
            Get
                Return _UserName
            End Get
            Set(ByVal Value As String)
                _UserName = Value

                _Code = Nothing
            End Set
        End Property

        Public Property CodeLength() As Short
            Get
                Return _CodeLength
            End Get
            Set(ByVal Value As Short)
                If Value >= 8 Then
                    _CodeLength = Value
                Else
                    _CodeLength = 8
                End If

                _Code = Nothing
            End Set
        End Property

        ''' <summary>
        ''' Массив байт, используемый Rfc2898DeriveBytes для получения кода. То, что нужно хранить.
        ''' </summary>
        Public Property SaltBytes() As Byte()
            Get
                Return _SaltBytes
            End Get
            Set(ByVal Value() As Byte)
                _SaltBytes = Value

                _Code = Nothing
            End Set
        End Property

        Public Property DerivingIterations() As Short
            Get
                Return _DerivingIterations
            End Get
            Set(ByVal Value As Short)
                If Value >= 2 Then
                    _DerivingIterations = Value
                Else
                    _DerivingIterations = 2
                End If

                _Code = Nothing
            End Set
        End Property

        ''' <summary>
        ''' Код активации в шестнадцатеричном виде. Устанавливаемые параметры: UserName, SaltBytes, DerivingIterations и CodeLength.
        ''' </summary>
        Public ReadOnly Property Code_PenDrive() As String
            Get
                If _Code Is Nothing Then
                    CalculateCode()

                End If
                Return _Code
            End Get
        End Property

        Private Sub CalculateCode()
            Try
                Dim strResult As New StringBuilder()

                Dim DeriveBytes() As Byte

                DeriveBytes = (New Rfc2898DeriveBytes(UserName, SaltBytes, DerivingIterations)).GetBytes(CodeLength)

                For i As Short = 0 To CodeLength - 1
                    strResult.AppendFormat("{0:X2}", DeriveBytes(i))
                Next

                _Code = strResult.ToString()
            Catch ex As Exception
            End Try
        End Sub

        ''' <summary>
        ''' Код активации в шестнадцатеричном виде, сгруппированный по байтам в соответствии с ByteCounts и разделённый между собой Separator.
        ''' </summary>
        ''' <param name="ByteCounts">Задает количество байт, на которые разбивается сгенерированный код. Например, первый элемент, второй элемент, и так далее.</param>
        ''' <param name="Separator">Задает разделитель между частями сгенерированного кода.</param>
        ''' <returns>Код активации, сгруппированный по байтам.</returns>
        Public Function GetFormattedCode_PenDrive(ByVal Separator As String, ByVal ParamArray ByteCounts() As Short) As String
            Try
                Dim srResult As New IO.StringReader(Code_PenDrive)

                Dim chrBuf() As Char
                Dim strResult As New StringBuilder()

                For i As Short = 0 To ByteCounts.Length - 1
                    ReDim chrBuf(ByteCounts(i) - 1)

                    srResult.ReadBlock(chrBuf, 0, ByteCounts(i))

                    strResult.Append(chrBuf)

                    If i < ByteCounts.Length - 1 Then
                        strResult.Append(Separator)
                    End If
                Next

                Return strResult.ToString()
            Catch ex As Exception
            End Try
            Return Nothing
        End Function

    End Class

    Private letteraUnit As String

    Public numSerieVol_PenDrive As String
    Public strCodLicenza_PenDrive As String     'CODICE DI LICENZA GENERATO A PARTE PER LA CHIAVETTA USB
    Public strCodAttivazione_PenDrive As String 'CODICE DI ATTIVAZIONE, CHE SERVIRA PER IL CONFRONTO PER ASSERIRE CHE IL SW SIA ATTIVATO
    Public ProcAttivazioneSuPenDrive As Boolean 'TRUE QUANDO LA LICENZA È LEGATA ALLA CHIAVETTA USB (_FVolumeHD LO IMPOSTA DALL'ETICHETTA SALVATA)

    Public Sub RicavaCodiceXNumSerieVolumeDisco_PenDrive()
        Try
            '---trovo su quale harddisk devo andare a cercare il Numero_di_Serie-Volume e lo piglio
            For Each drive As IO.DriveInfo In IO.DriveInfo.GetDrives() 'friend di System.IO
                If drive.IsReady Then
                    If drive.VolumeLabel = "GEST_BM" Then
                        letteraUnit = drive.RootDirectory.ToString
                    End If
                End If
            Next

            Dim strDrive As String
            strDrive = letteraUnit.Substring(0, 1)
            'SE NON SI TROVA CHIAVETTA ERRORE!

            'memorizzo la parte iniziale dell'oggetto al quale si riferisce la query
            Dim str1 As String = "Win32_LogicalDisk.DeviceID=" & Chr(34) & strDrive & ":" & Chr(34)
            'con ManagementObject invio la wmiquery per la ricerca
            numSerieVol_PenDrive = New Management.ManagementObject(str1).Properties("VolumeSerialNumber").Value.ToString

            generaCodiceLocale_PenDrive(numSerieVol_PenDrive)   'LA FUNZIONE RESTITUISCE DIRETTAMENTE IL CODICE DI ATTIVAZIONE

        Catch ex As Exception
            MessageBox.Show("Impossibile avviare l'applicazione!")
            Application.Exit()
        End Try
    End Sub

    Public Function generaCodiceLocale_PenDrive(ByVal numSerieVol As String) As String
        Dim ass As New AttivaSoftwareS

        ass.CodeLength = 8  'NUMERO PARI! CORRISPONDENTE ALLA METÀ DI QUELLO CHE DOPO SI OTTERRA APPLICANDO METODO APPOSITO CHE AGISCE SULLA STRINGA 'Code'
        ass.SaltBytes = New Byte() {0, 0, 0, 0, 0, 0, 0, 0} 'SEGNAPOSTO: BYTE DEL SALE

        ass.UserName = numSerieVol  'CODICE INVOCANTE
        strCodLicenza_PenDrive = ass.GetFormattedCode_PenDrive(4, 4, 4, 4)
        ass.UserName = strCodLicenza_PenDrive     'CODICE LICENZA
        strCodAttivazione_PenDrive = ass.GetFormattedCode_PenDrive(4, 4, 4, 4)

        Return strCodAttivazione_PenDrive

    End Function

End Module
