Imports System.Security.Cryptography
Imports System.IO
Imports System.Text
Imports System.Management
Imports System.Xml
Imports System.Xml.XPath
Imports System.Xml.Schema
''' <summary>
''' Derives unlock codes tied to this machine and checks the activation code in the XML licence file
''' against them. A volume serial number comes from the local disk, or from a USB stick chosen by
''' its label, and is hashed by _F, which wraps CLGeneraCodL's Rfc2898DeriveBytes derivation and hex
''' grouping. _GenCod combines that hash with hashed edition and module tags into one expected code
''' per edition/module combination and stores them in the module's public fields.
''' _bitSoftwareAttivato and DisabilitaPerSmart call _GenCod, then compare those fields with the
''' trimmed CodSblocco value read from RegLicenza.lic. The other routines create the licence file
''' with empty elements, or read or overwrite single elements, reloading the shared XmlDocument each
''' time.
''' </summary>
Module ModuloAttivaLicenza

    ''' <summary>
    ''' Turns a text (UserName) into an uppercase hex code with Rfc2898DeriveBytes and caches the
    ''' result in _Code; every setter clears the cache, so the next Code read recomputes with the
    ''' new inputs.
    ''' </summary>
    Public Class CLGeneraCodL

        Private _UserName As String
        ''' <summary>
        ''' Number of derived bytes; the hex code has twice as many characters, so the default 16
        ''' gives 32.
        ''' </summary>
        Private _CodeLength As Short = 16
        ''' <summary>
        ''' Iteration count handed to Rfc2898DeriveBytes; the setter keeps it at 2 or more.
        ''' </summary>
        Private _DerivingIterations As Short = 5
        ''' <summary>
        ''' Salt for the derivation; Rfc2898DeriveBytes rejects a salt shorter than 8 bytes, and
        ''' CalculateCode's catch turns that into a Nothing code.
        ''' </summary>
        Private _SaltBytes As Byte()
        ''' <summary>
        ''' Cached hex result; Nothing means not yet computed or the last computation failed.
        ''' </summary>
        Private _Code As String


        Public Property UserName() As String
            Get
                Return _UserName
            End Get
            Set(ByVal value As String)
                _UserName = value
                _Code = Nothing
            End Set
        End Property


        Public Property CodeLength() As Short
            Get
                Return _CodeLength
            End Get

            Set(ByVal value As Short)
                ' Values below 8 are raised to 8, so a request for 4 bytes still derives 8 bytes
                ' (16 hex characters); _F relies on GetFormattedCode to cut the result down.
                If value >= 8 Then _CodeLength = value Else _CodeLength = 8
                _Code = Nothing
            End Set
        End Property

        Public Property SaltBytes() As Byte()
            Get
                Return _SaltBytes
            End Get
            Set(ByVal value As Byte())
                _SaltBytes = value
                _Code = Nothing
            End Set
        End Property

        Public Property DerivingIterations() As Short
            Get
                Return _DerivingIterations
            End Get
            Set(ByVal value As Short)
                If value >= 2 Then _DerivingIterations = value Else _DerivingIterations = 2
                _Code = Nothing

            End Set
        End Property
        Public ReadOnly Property Code() As String
            Get
                ' If CalculateCode fails, _Code stays Nothing, so every later read tries the
                ' computation again.
                If _Code Is Nothing Then CalculateCode()
                Return _Code
            End Get
        End Property

        Private Sub CalculateCode()

            Try

                Dim dbCodeBuilder As New StringBuilder
                Dim dbBytes() As Byte

                ' UserName is the password, so a Nothing UserName makes the constructor throw and
                ' leaves the code Nothing.
                With New Rfc2898DeriveBytes(UserName, SaltBytes, DerivingIterations)
                    dbBytes = .GetBytes(CodeLength)
                End With

                ' Each byte becomes two uppercase hex digits, e.g. bytes 0x0A and 0xFF give
                ' "0AFF".
                For index = 0 To CodeLength - 1
                    dbCodeBuilder.AppendFormat("{0:X2}", dbBytes(index))

                Next

                ' Set only after the whole loop succeeds; any exception leaves _Code unchanged,
                ' and the empty catch hides it from the caller.
                _Code = dbCodeBuilder.ToString

            Catch ex As Exception
            End Try

        End Sub

        ''' <summary>
        ''' Splits Code into consecutive groups whose sizes are counted in characters (hex digits,
        ''' not bytes) and joins them with Separator, dropping characters past the sum of the
        ''' counts. Example: Code "0123456789ABCDEF" with separator "-" and counts 4,4 gives
        ''' "0123-4567". Returns Nothing when Code is Nothing, because the StringReader constructor
        ''' throws and the catch falls through.
        ''' </summary>
        Public Function GetFormattedCode(ByVal Separator As String, ByVal ParamArray _
          ByteCounts() As Short) As String

            Try

                Dim dbCodeReader As New StringReader(Code)
                Dim dbFormattedCodeBuilder As New StringBuilder
                Dim dbBytesBuffer As Char()

                For index = 0 To ByteCounts.Length - 1

                    dbBytesBuffer = New Char(ByteCounts(index) - 1) {}
                    ' If Code runs out, ReadBlock fills fewer characters and the rest of the
                    ' buffer stays as null characters, which are still appended.
                    dbCodeReader.ReadBlock(dbBytesBuffer, 0, ByteCounts(index))
                    dbFormattedCodeBuilder.Append(dbBytesBuffer)

                    ' The separator goes only between groups, never after the last one.
                    If index < ByteCounts.Length - 1 Then dbFormattedCodeBuilder.Append(Separator)

                Next

                Return dbFormattedCodeBuilder.ToString

            Catch ex As Exception

            End Try

        End Function

    End Class


    ''' <summary>
    ''' Licence path built from the application directory; the XML routines below build the same
    ''' file name from Application.StartupPath.
    ''' </summary>
    Public LicenzaXmlFile As String = My.Application.Info.DirectoryPath & "\RegLicenza.lic"
    Public LicenzaDemoFile As String = My.Application.Info.DirectoryPath & "\demo.lic"

    ''' <summary>
    ''' One document shared by every reader and writer; each routine reloads it from disk before
    ''' use, which replaces the earlier contents.
    ''' </summary>
    Private myXmlLIcenza As New XmlDocument


    ''' <summary>
    ''' Edition tags; _GenCod hashes each one with _F at length 4, so only the resulting 4-character
    ''' group goes into the licence code.
    ''' </summary>
    Public _VSmart As String = "V0S1"
    Public _VFull As String = "V0F2"

    ''' <summary>
    ''' Module tags; for combinations _GenCod joins the tags in a fixed order (VB, ST, PL, CA)
    ''' before hashing, so the same modules in another order would give a different code.
    ''' </summary>
    Public _ModVB As String = "M0VB"
    Public _ModST As String = "M0ST" 'MODULO SCARICO TERRA
    Public _ModPL As String = "M0PL"
    Public _NoMod As String = "MNull"
    Public _ModCA As String = "M0CA"

    ''' <summary>
    ''' Expected unlock codes for this machine, one per edition/module combination; _GenCod fills
    ''' them, _bitSoftwareAttivato compares against them, and they stay Nothing until _GenCod runs.
    ''' </summary>
    Public VersioneFullSenzaModuli As String
    Public VersioneFullConModuloVB As String
    Public VersioneFullConModuloSV As String
    Public VersioneFullConModuloPL As String
    Public VersioneFullConModuloVB_SV As String
    Public VersioneFullConModuloVB_PL As String
    Public VersioneFullConModuloSV_PL As String
    Public VersioneEnterpriseConVB_SV_PL As String
    Public VersioneEnterpriseConVB_SV_PL_CA As String

    Public VersioneSmartSenzaModuli As String
    Public VersioneSmartConModuloVB As String
    Public VersioneSmartConModuloSV As String
    Public VersioneSmartConModuloPL As String
    Public VersioneSmartConModuloVB_SV As String
    Public VersioneSmartConModuloVB_PL As String
    Public VersioneSmartConModuloSV_PL As String
    Public VersioneSmartConModuloVB_SV_PL As String

    Public _AttivazioneContabilità As Integer

    ''' <summary>
    ''' Recomputes every expected code from the current volume serial. Each code is
    ''' _F(generaCodiceLicenza(serialHash, editionTag, moduleTag), 16, label): generaCodiceLicenza
    ''' joins the three parts and hashes them into 14 characters, then the outer _F appends the
    ''' label text before deriving the final 24-character code. Because the serial hash comes first,
    ''' the codes differ for each disk or USB stick.
    ''' </summary>
    Public Sub _GenCod()

        Dim StringaCod1 As String
        ' Serial hash: _F at length 8 yields three 4-digit groups joined by the text "4", e.g.
        ' "AAAA4BBBB4CCCC".
        StringaCod1 = _F(_FVolumeHD(), 8, Nothing)

        'Codici di sblocco per la versione smart

        VersioneSmartSenzaModuli = _F(generaCodiceLicenza(StringaCod1, _F(_VSmart, 4, Nothing), _F(_NoMod, 4, Nothing)), 16, "Versione Smart" & _NoMod)
        ' A module combination is hashed as one joined tag, not module by module, so every allowed
        ' combination needs its own field and its own Case in _bitSoftwareAttivato.
        VersioneSmartConModuloVB = _F(generaCodiceLicenza(StringaCod1, _F(_VSmart, 4, Nothing), _F(_ModVB, 4, Nothing)), 16, "Versione Smart" & _ModVB)
        VersioneSmartConModuloSV = _F(generaCodiceLicenza(StringaCod1, _F(_VSmart, 4, Nothing), _F(_ModST, 4, Nothing)), 16, "Versione Smart" & _ModST)
        VersioneSmartConModuloPL = _F(generaCodiceLicenza(StringaCod1, _F(_VSmart, 4, Nothing), _F(_ModPL, 4, Nothing)), 16, "Versione Smart" & _ModPL)
        VersioneSmartConModuloVB_SV = _F(generaCodiceLicenza(StringaCod1, _F(_VSmart, 4, Nothing), _F(_ModVB & _ModST, 4, Nothing)), 16, "Versione Smart" & _ModVB & _ModST)
        VersioneSmartConModuloVB_PL = _F(generaCodiceLicenza(StringaCod1, _F(_VSmart, 4, Nothing), _F(_ModVB & _ModPL, 4, Nothing)), 16, "Versione Smart" & _ModVB & _ModPL)
        VersioneSmartConModuloSV_PL = _F(generaCodiceLicenza(StringaCod1, _F(_VSmart, 4, Nothing), _F(_ModST & _ModPL, 4, Nothing)), 16, "Versione Smart" & _ModST & _ModPL)
        VersioneSmartConModuloVB_SV_PL = _F(generaCodiceLicenza(StringaCod1, _F(_VSmart, 4, Nothing), _F(_ModVB & _ModST & _ModPL, 4, Nothing)), 16, "Versione Smart" & _ModVB & _ModST & _ModPL)



        'Codici di sblocco per la versione Full

        VersioneFullSenzaModuli = _F(generaCodiceLicenza(StringaCod1, _F(_VFull, 4, Nothing), _F(_NoMod, 4, Nothing)), 16, "Versione Full" & _NoMod)
        VersioneFullConModuloVB = _F(generaCodiceLicenza(StringaCod1, _F(_VFull, 4, Nothing), _F(_ModVB, 4, Nothing)), 16, "Versione Full" & _ModVB)
        VersioneFullConModuloSV = _F(generaCodiceLicenza(StringaCod1, _F(_VFull, 4, Nothing), _F(_ModST, 4, Nothing)), 16, "Versione Full" & _ModST)
        VersioneFullConModuloPL = _F(generaCodiceLicenza(StringaCod1, _F(_VFull, 4, Nothing), _F(_ModPL, 4, Nothing)), 16, "Versione Full" & _ModPL)
        VersioneFullConModuloVB_SV = _F(generaCodiceLicenza(StringaCod1, _F(_VFull, 4, Nothing), _F(_ModVB & _ModST, 4, Nothing)), 16, "Versione Full" & _ModVB & _ModST)
        VersioneFullConModuloVB_PL = _F(generaCodiceLicenza(StringaCod1, _F(_VFull, 4, Nothing), _F(_ModVB & _ModPL, 4, Nothing)), 16, "Versione Full" & _ModVB & _ModPL)
        VersioneFullConModuloSV_PL = _F(generaCodiceLicenza(StringaCod1, _F(_VFull, 4, Nothing), _F(_ModST & _ModPL, 4, Nothing)), 16, "Versione Full" & _ModST & _ModPL)
        ' Both Enterprise codes use the Full edition tag and the "Versione Full" label; only the
        ' module set sets them apart from the Full codes.
        VersioneEnterpriseConVB_SV_PL = _F(generaCodiceLicenza(StringaCod1, _F(_VFull, 4, Nothing), _F(_ModVB & _ModST & _ModPL, 4, Nothing)), 16, "Versione Full" & _ModVB & _ModST & _ModPL)
        VersioneEnterpriseConVB_SV_PL_CA = _F(generaCodiceLicenza(StringaCod1, _F(_VFull, 4, Nothing), _F(_ModVB & _ModST & _ModPL & _ModCA, 4, Nothing)), 16, "Versione Full" & _ModVB & _ModST & _ModPL & _ModCA)


    End Sub

    ''' <summary>
    ''' Shows a message and asks the application to exit when the licence file is missing;
    ''' Application.Exit returns to the caller, so the calling routine keeps running afterwards.
    ''' </summary>
    Public Sub VerificaEsistenzaFileLicenza()
        If Not File.Exists(LicenzaXmlFile) Then
            MessageBox.Show("File licenza non presente!" & vbNewLine & "Contattare l'assistenza", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Forces a garbage collection and waits for finalizers before the exit request.
            GC.Collect() : GC.WaitForPendingFinalizers()
            Application.Exit()
        End If
    End Sub

    ''' <summary>
    ''' Writes a new RegLicenza.lic whose Parametri root holds one DatiAttivazione element with four
    ''' empty children; an existing file is overwritten, so any stored activation is lost.
    ''' </summary>
    Public Sub creaFileLicenzaXML()
        Dim xtw As New System.Xml.XmlTextWriter(Application.StartupPath & "\RegLicenza.lic", System.Text.Encoding.UTF8)
        ' True writes standalone="yes" in the XML declaration.
        xtw.WriteStartDocument(True)
        xtw.Formatting = System.Xml.Formatting.Indented
        xtw.Indentation = 2

        xtw.WriteStartElement("Parametri")

        Dim strCodAttivazione As String = ""
        Dim strCodAttivazioneLicenza As String = ""
        Dim strDataAttivazDemo As String = ""
        Dim strDataScadDemo As String = ""

        creaNodoLicenza(strCodAttivazione, strCodAttivazioneLicenza, strDataAttivazDemo, strDataScadDemo, xtw)

        xtw.WriteEndElement()
        xtw.WriteEndDocument()
        xtw.Close()

    End Sub
    ''' <summary>
    ''' Writes DatiAttivazione and its four children; the reading routines find the children by
    ''' element name, so each name here must match theirs exactly.
    ''' </summary>
    Private Sub creaNodoLicenza(ByVal strCodAttivazione As String, ByVal strCodAttivazioneLicenza As String, ByVal strDataAttivazDemo As String, ByVal strDataScadDemo As String, ByVal writer As XmlTextWriter)

        writer.WriteStartElement("DatiAttivazione")

        writer.WriteStartElement("CodAttivazioneDemo")
        writer.WriteString(strCodAttivazione)
        writer.WriteEndElement()

        writer.WriteStartElement("CodSblocco")
        writer.WriteString(strCodAttivazioneLicenza)
        writer.WriteEndElement()

        writer.WriteStartElement("DtaPr")
        writer.WriteString(strDataAttivazDemo)
        writer.WriteEndElement()

        writer.WriteStartElement("DtaSc")
        writer.WriteString(strDataScadDemo)
        writer.WriteEndElement()


    End Sub


    ''' <summary>
    ''' Returns the volume serial that every licence code is derived from: the serial of the drive
    ''' holding the application or, when a USB label is set, the serial of the ready drive with that
    ''' label. On a failure in the USB branch it shows a message and returns Nothing.
    ''' </summary>
    Public Function _FVolumeHD() As String

        Dim NumSerie As String

        ' A non-empty saved USB label switches activation to the USB stick.
        If Len2(_VolumelLabelUSBPen) = 0 Then
            ProcAttivazioneSuPenDrive = False
        Else
            ProcAttivazioneSuPenDrive = True
        End If

        If Not ProcAttivazioneSuPenDrive Then

            If WmiAssente() Then
                NumSerie = SerialeVolume(Application.StartupPath, True)
            Else
            ' The drive letter is the first character of the startup path, e.g. "C", which gives
            ' the WMI path Win32_LogicalDisk.DeviceID="C:".
            Dim letteraDisco As String = (Application.StartupPath & "\ObveVik").Substring(0, 1)
            Dim cc As New ManagementObject("Win32_LogicalDisk.DeviceID=""" & letteraDisco & ":""")
            NumSerie = cc.Properties("VolumeSerialNumber").Value.ToString
            End If
        Else

            Try

                Dim drive As DriveInfo
                Dim drives() As DriveInfo = DriveInfo.GetDrives()
                Dim strDirGen As String

                For Each drive In drives
                    If drive.IsReady Then
                        ' This check is inside the drive loop, so the label dialog can open once
                        ' per ready drive while the label is empty or still the first-activation
                        ' marker.
                        If Len2(_VolumelLabelUSBPen) = 0 Or _VolumelLabelUSBPen = "**PrimaAttivazioneUSB**" Then
                            FrmVolLabelUSB.ShowDialog()
                        End If
                        ' If several ready drives carry the label, the last one wins.
                        If drive.VolumeLabel = _VolumelLabelUSBPen Then
                            strDirGen = drive.RootDirectory.ToString
                        End If
                    End If
                Next

                ' strDirGen is still Nothing when no drive matched.
                If Len2(strDirGen) <> 0 Then

                    If WmiAssente() Then
                        AttivaSoftwareSuPenDrive.numSerieVol_PenDrive = SerialeVolume(strDirGen, False)
                    Else
                    Dim letteraDisco As String = strDirGen.Substring(0, 1)
                    Dim myStrPen As String = "Win32_LogicalDisk.DeviceID=" & """" & letteraDisco & ":" & """"
                    Dim cc As New ManagementObject(myStrPen)
                    ' The serial is also kept in AttivaSoftwareSuPenDrive.numSerieVol_PenDrive,
                    ' where other code can read it.
                    AttivaSoftwareSuPenDrive.numSerieVol_PenDrive = cc.Properties("VolumeSerialNumber").Value.ToString
                    End If
                    NumSerie = AttivaSoftwareSuPenDrive.numSerieVol_PenDrive
                Else
                    MessageBox.Show("Inserire il supporto USB con licenza e riprovare" & vbNewLine & "in  caso di errori contattare il supporto tecnico")
                    ' Application.Exit does not stop this function, which goes on to return
                    ' Nothing.
                    Application.Exit()
                End If

                Return NumSerie

            Catch ex As Exception
                ' Exit Function here returns Nothing as the serial.
                MessageBox.Show("Impossibile avviare l'applicazione!" & vbNewLine & "Contattare il supporto tecnico", "Codice non valido", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Function

            End Try

        End If

        Return NumSerie

    End Function

    ''' <summary>
    ''' Hashes strCod plus stringaAttivazione plus a fixed suffix with CLGeneraCodL, then formats
    ''' the hex result by intL. The first argument of GetFormattedCode is the separator, so the
    ''' leading 4 becomes the text "4": intL 8 gives three groups of 4 joined by "4" (14
    ''' characters), intL 16 gives five groups (24 characters), and intL 4 gives one 4-character
    ''' group. Any other intL, or a failure, returns Nothing.
    ''' </summary>
    Public Function _F(ByVal strCod As String, ByVal intL As Integer, ByVal stringaAttivazione As String) As String

        Try
            Dim cod As New CLGeneraCodL
            Dim st As String
            cod.CodeLength = intL
            ' Fixed 8-byte salt, the smallest Rfc2898DeriveBytes accepts; every code depends on
            ' it, so changing it changes every code already issued.
            cod.SaltBytes = New Byte() {CByte(&H0), CByte(&H0), CByte(&H0), CByte(&H0), CByte(&H0), CByte(&H0), CByte(&H0), CByte(&H0)}
            ' A Nothing stringaAttivazione adds no text, which is how callers ask for no label.
            cod.UserName = strCod & stringaAttivazione & "evralix"
            If intL = 8 Then
                st = cod.GetFormattedCode(4, 4, 4, 4)
            ElseIf intL = 16 Then
                st = cod.GetFormattedCode(4, 4, 4, 4, 4, 4)
            ElseIf intL = 4 Then
                st = cod.GetFormattedCode(CStr(4), CShort(4))
            End If

            Return st

        Catch ex As Exception
        End Try

    End Function

    ''' <summary>
    ''' Joins serial hash, edition tag and module tag, then hashes the result at length 8 (14
    ''' characters) with no label.
    ''' </summary>
    Function generaCodiceLicenza(ByVal strCod1 As String, ByVal strcodV As String, ByVal strcodM As String) As String
        Return _F(strCod1 & strcodV & strcodM, 8, Nothing)
    End Function

    ''' <summary>
    ''' Overwrites the CodSblocco text inside every child of the root with the trimmed code and
    ''' saves the file; VerificaEsistenzaFileLicenza runs first because Load needs an existing file.
    ''' </summary>
    Public Sub _AggiornaNodoCodiceSblocco(ByVal strCodLic As String)

        VerificaEsistenzaFileLicenza()
        Dim codl As String = strCodLic
        myXmlLIcenza.Load(Application.StartupPath & "\RegLicenza.lic")

        Dim xNode As XmlNode = myXmlLIcenza.DocumentElement
        Dim xUomo As XmlNode
        ' The loop variable reuses xNode, but the collection comes from the root before the first
        ' pass, so the loop walks the root's children.
        For Each xNode In xNode.ChildNodes
            For Each xUomo In xNode.ChildNodes
                If xUomo.Name = "CodSblocco" Then
                    xUomo.InnerText = Trim(codl)
                End If
            Next
            ' Saves once per child of the root, after that child's elements are updated.
            myXmlLIcenza.Save(Application.StartupPath & "\RegLicenza.lic")
        Next

    End Sub


    ''' <summary>
    ''' Same pattern as _AggiornaNodoCodiceSblocco, applied to CodAttivazioneDemo.
    ''' </summary>
    Public Sub _InsCodAttivDemo(ByVal strCodAttivazione As String)

        VerificaEsistenzaFileLicenza()
        myXmlLIcenza.Load(Application.StartupPath & "\RegLicenza.lic")
        Dim xNode As XmlNode = myXmlLIcenza.DocumentElement
        Dim xUomo As XmlNode
        For Each xNode In xNode.ChildNodes

            For Each xUomo In xNode.ChildNodes

                If xUomo.Name = "CodAttivazioneDemo" Then
                    xUomo.InnerText = Trim(strCodAttivazione)
                End If
            Next
            myXmlLIcenza.Save(Application.StartupPath & "\RegLicenza.lic")
        Next

    End Sub

    ''' <summary>
    ''' Returns the trimmed CodAttivazioneDemo text; when several exist the last one wins, and when
    ''' none exists the result is Nothing.
    ''' </summary>
    Public Function _LeggiCodAttivazioneDemo() As String

        VerificaEsistenzaFileLicenza()
        myXmlLIcenza.Load(Application.StartupPath & "\RegLicenza.lic")
        Dim xNode As XmlNode = myXmlLIcenza.DocumentElement
        Dim xUomo As XmlNode
        For Each xNode In xNode.ChildNodes

            For Each xUomo In xNode.ChildNodes

                If xUomo.Name = "CodAttivazioneDemo" Then
                    _LeggiCodAttivazioneDemo = Trim(xUomo.InnerText)
                End If
            Next

        Next

    End Function

    ''' <summary>
    ''' Returns the trimmed CodSblocco text, the last match winning, or Nothing when no such element
    ''' exists.
    ''' </summary>
    Public Function _LeggiCodAttivazLicenza() As String

        VerificaEsistenzaFileLicenza()
        myXmlLIcenza.Load(Application.StartupPath & "\RegLicenza.lic")
        Dim xNode As XmlNode = myXmlLIcenza.DocumentElement
        Dim xUomo As XmlNode
        For Each xNode In xNode.ChildNodes

            For Each xUomo In xNode.ChildNodes

                If xUomo.Name = "CodSblocco" Then
                    _LeggiCodAttivazLicenza = Trim(xUomo.InnerText)
                End If
            Next

        Next

    End Function
    ''' <summary>
    ''' True when the stored unlock code equals, as text, any of the 17 codes generated for this
    ''' machine, so separators must match too.
    ''' </summary>
    Public Function _bitSoftwareAttivato() As Boolean

        Dim str2 As String = Trim(_LeggiCodAttivazLicenza())

        ' Must run before the Select Case, since the expected codes stay Nothing until _GenCod
        ' fills them.
        _GenCod()

        Select Case str2
            Case VersioneFullSenzaModuli  'Full senza modulo
                Return True
            Case VersioneFullConModuloVB  'Full con modulo VB
                Return True
            Case VersioneFullConModuloSV  'Full con modulo SV
                Return True
            Case VersioneFullConModuloPL
                Return True
            Case VersioneFullConModuloVB_SV
                Return True
            Case VersioneFullConModuloVB_PL
                Return True
            Case VersioneFullConModuloSV_PL
                Return True
            Case VersioneEnterpriseConVB_SV_PL
                Return True
            Case VersioneEnterpriseConVB_SV_PL_CA
                Return True
            Case VersioneSmartSenzaModuli  'Smart senza modulo
                Return True
            Case VersioneSmartConModuloVB 'Smart con modulo VB
                Return True
            Case VersioneSmartConModuloSV 'Smart con modulo SV
                Return True
            Case VersioneSmartConModuloPL
                Return True
            Case VersioneSmartConModuloVB_SV
                Return True
            Case VersioneSmartConModuloVB_PL
                Return True
            Case VersioneSmartConModuloSV_PL
                Return True
            Case VersioneSmartConModuloVB_SV_PL
                Return True
            Case Else
                Return False
        End Select

    End Function

    ''' <summary>
    ''' Tells whether Smart restrictions apply. For an activated copy it is true only for Smart with
    ''' no module or with VB, SV or both; Smart codes that include PL return False, like Full codes.
    ''' For a copy that is not activated, PannelloPrincipale.VersioneDemoSceltaAvvio decides.
    ''' </summary>
    Public Function DisabilitaPerSmart() As Boolean

        ' This call already reads the file and regenerates every code; the code is read again just
        ' below.
        If _bitSoftwareAttivato() Then
            'QUI SONO IN CASO DI ATTIVAZIONE SOFTWARE

            Dim str2 As String = Trim(_LeggiCodAttivazLicenza())

            ' If the code is empty, control leaves the function without a Return, which yields
            ' False.
            If Len2(str2) <> 0 Then

                If str2 = VersioneSmartSenzaModuli Or str2 = VersioneSmartConModuloVB Or str2 = VersioneSmartConModuloSV Or str2 = VersioneSmartConModuloVB_SV Then


                    Return True

                Else

                    Return False

                End If


            End If

        Else

            ' "s" picks Smart for a copy that is not activated; any other value counts as Full.
            If PannelloPrincipale.VersioneDemoSceltaAvvio = "s" Then
                Return True 'SOFTWARE NON ATTIVATO MA SCELTO COME SMART:

            Else
                Return False 'SOFTWARE NON ATTIVATO MA SCELTO COME FULL:
            End If

        End If

    End Function

End Module
