Imports System.IO
Imports System.Net.NetworkInformation
Imports System.Net.Mail
Imports ObveVik.GestioneFilaDb
Imports ObveVik.clsSmtp
Imports ObveVik.clsCrypto

Partial Module Mod_CreaFileConfig

    ''' <summary>
    ''' Returns the trimmed text of the tipologiaPathDocumenti element and seeds it with "NoCopia"
    ''' where it is absent. The search runs over each direct child of the root, not the root itself.
    ''' Each child that lacks the element gets one appended, and the file is saved once per such
    ''' child. The read loop overwrites the result at every match, so the last child's value wins.
    ''' Example: a root with sections A and B, neither holding the element, ends with two new
    ''' elements and two saves, and returns "NoCopia" from B.
    ''' </summary>
    Public Function _tipologiaPathDocumenti() As String
        ' Never initialised. If the root has no child elements, neither loop runs and the function
        ' returns Nothing rather than an empty string.
        Dim Vb_lista As String

        ' Runs before the load so the file is in place. The setters skip this step.
        VerificaEsistenzaFileConfig()

        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        With myXmlConfig.DocumentElement
            For Each myElem As Xml.XmlNode In .ChildNodes
                With myElem

                    ' The check is made against this child only, so the default is added at
                    ' section level and never directly under the root.
                    If Not VerificaEsistenzaNodo(myElem, "tipologiaPathDocumenti") Then
                        Dim myFileConfigurazione As String = pathCartellaConfig() & ConfigXmlFile

                        ' An empty namespace URI gives an unprefixed element, whose Name equals
                        ' the plain string compared in the Select Case below.
                        Dim myNewElem As Xml.XmlNode = myXmlConfig.CreateNode(Xml.XmlNodeType.Element, "tipologiaPathDocumenti", "")
                        myNewElem.InnerText = "NoCopia"
                        myElem.AppendChild(myNewElem)
                        ' Saved at once so the default persists even if the caller never writes
                        ' the option. A second child lacking the element triggers a second save in
                        ' the same call.
                        SalvaConfigGeneraleSicuro(myXmlConfig, myFileConfigurazione)
                    End If

                    ' Runs after the insertion above, so a freshly appended default is found and
                    ' returned in this same pass without reloading.
                    For Each elemento As Xml.XmlNode In myElem.ChildNodes
                        Select Case elemento.Name
                            ' Trim strips only leading and trailing spaces, e.g. "  NoCopia "
                            ' becomes "NoCopia".
                            Case "tipologiaPathDocumenti" : Vb_lista = Trim(elemento.InnerText)
                        End Select
                    Next

                End With
            Next
        End With

        Return Vb_lista
    End Function
    ''' <summary>
    ''' Writes the trimmed argument into every tipologiaPathDocumenti element found under any child
    ''' of the root. It neither calls VerificaEsistenzaFileConfig nor creates the element when
    ''' absent. The value only lands if _tipologiaPathDocumenti has run at least once to seed the
    ''' element; otherwise the file is still saved, unchanged.
    ''' </summary>
    Public Sub _AggtipologiaPathDocumenti(tipologiaPathDocumenti As String)

        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        With myXmlConfig.DocumentElement
            For Each myElem As Xml.XmlNode In .ChildNodes
                With myElem
                    For Each elemento As Xml.XmlNode In myElem.ChildNodes
                        Select Case elemento.Name
                            ' Every match is overwritten, so copies in different sections end up
                            ' equal. A Nothing argument becomes "" through Trim.
                            Case "tipologiaPathDocumenti" : elemento.InnerText = Trim(tipologiaPathDocumenti)
                        End Select
                    Next
                    ' Sits inside the outer loop, so the file is written once for each child of
                    ' the root, whether or not that child held the element. With three sections
                    ' the same document is saved three times.
                    SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
                End With
            Next
        End With
    End Sub
    ''' <summary>
    ''' Same read-and-seed sequence as _tipologiaPathDocumenti, applied to pathAllegatiArticoli with
    ''' an empty default. Once at least one section exists, a new configuration returns "" rather
    ''' than Nothing.
    ''' </summary>
    Public Function _pathAllegatiArticoli() As String
        Dim Vb_lista As String

        VerificaEsistenzaFileConfig()

        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        With myXmlConfig.DocumentElement
            For Each myElem As Xml.XmlNode In .ChildNodes
                With myElem

                    ' As above, the element is added to each section lacking it, so every section
                    ' carries its own copy afterwards.
                    If Not VerificaEsistenzaNodo(myElem, "pathAllegatiArticoli") Then
                        Dim myFileConfigurazione As String = pathCartellaConfig() & ConfigXmlFile

                        Dim myNewElem As Xml.XmlNode = myXmlConfig.CreateNode(Xml.XmlNodeType.Element, "pathAllegatiArticoli", "")
                        myNewElem.InnerText = ""
                        myElem.AppendChild(myNewElem)
                        SalvaConfigGeneraleSicuro(myXmlConfig, myFileConfigurazione)
                    End If

                    For Each elemento As Xml.XmlNode In myElem.ChildNodes
                        Select Case elemento.Name
                            ' Trimmed like the other path options, so a stored " C:\Allegati "
                            ' comes back as "C:\Allegati".
                            Case "pathAllegatiArticoli" : Vb_lista = Trim(elemento.InnerText)
                        End Select
                    Next

                End With
            Next
        End With

        ' Nothing is returned only when the root has no child elements.
        Return Vb_lista
    End Function
    ''' <summary>
    ''' Counterpart of _pathAllegatiArticoli. It changes only existing elements, trims its input and
    ''' saves once per root child, as _AggtipologiaPathDocumenti does.
    ''' </summary>
    Public Sub _AggpathAllegatiArticoli(pathAllegatiArticoli As String)

        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        With myXmlConfig.DocumentElement
            For Each myElem As Xml.XmlNode In .ChildNodes
                With myElem
                    For Each elemento As Xml.XmlNode In myElem.ChildNodes
                        Select Case elemento.Name
                            ' Without a prior call to _pathAllegatiArticoli this Case may never
                            ' match, and the value passed in is dropped.
                            Case "pathAllegatiArticoli" : elemento.InnerText = Trim(pathAllegatiArticoli)
                        End Select
                    Next
                    SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
                End With
            Next
        End With
    End Sub
    ''' <summary>
    ''' Reads pathAllegatoDocumenti, a separate element from pathAllegatiArticoli despite the
    ''' similar spelling. The value is trimmed, and an empty default is added to each section that
    ''' lacks it.
    ''' </summary>
    Public Function _pathAllegatoDocumenti() As String
        Dim Vb_Lista As String

        VerificaEsistenzaFileConfig()

        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        With myXmlConfig.DocumentElement
            For Each myElem As Xml.XmlNode In .ChildNodes
                With myElem

                    ' XML names are case-sensitive, so the element is created and read back under
                    ' exactly "pathAllegatoDocumenti".
                    If Not VerificaEsistenzaNodo(myElem, "pathAllegatoDocumenti") Then
                        Dim myFileConfigurazione As String = pathCartellaConfig() & ConfigXmlFile

                        Dim myNewElem As Xml.XmlNode = myXmlConfig.CreateNode(Xml.XmlNodeType.Element, "pathAllegatoDocumenti", "")
                        myNewElem.InnerText = ""
                        myElem.AppendChild(myNewElem)
                        SalvaConfigGeneraleSicuro(myXmlConfig, myFileConfigurazione)
                    End If

                    For Each elemento As Xml.XmlNode In myElem.ChildNodes
                        Select Case elemento.Name
                            Case "pathAllegatoDocumenti" : Vb_Lista = Trim(elemento.InnerText)
                        End Select
                    Next

                End With
            Next
        End With

        ' Holds the value from the last section that contains the element, or Nothing if the root
        ' has no sections.
        Return Vb_Lista
    End Function

    ''' <summary>
    ''' Writes the trimmed argument into existing pathAllegatoDocumenti elements only. If the getter
    ''' has never run, the element may be missing and the call just rewrites the file as loaded.
    ''' </summary>
    Public Sub _AggpathAllegatoDocumenti(pathAllegatoDocumenti As String)

        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        With myXmlConfig.DocumentElement
            For Each myElem As Xml.XmlNode In .ChildNodes
                With myElem
                    For Each elemento As Xml.XmlNode In myElem.ChildNodes
                        Select Case elemento.Name
                            Case "pathAllegatoDocumenti" : elemento.InnerText = Trim(pathAllegatoDocumenti)
                        End Select
                    Next
                    ' One save per child of the root, as in the other setters.
                    SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
                End With
            Next
        End With
    End Sub

    ''' <summary>
    ''' Reads the VolumeLabelUSB element; the file holds it under that name, not the method's
    ''' spelling. Unlike the other getters, the whole body is wrapped in a Try. Vb_lista starts as
    ''' "" here, so a root with no sections returns "" rather than Nothing.
    ''' </summary>
    Public Function _VolumelLabelUSBPen() As String

        ' Any exception from the existence check, the load, the insertion or the save is caught
        ' and discarded. The function then ends with no Return and yields Nothing, so callers can
        ' see both "" and Nothing.
        Try
            Dim Vb_lista As String = ""

            VerificaEsistenzaFileConfig()

            CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

            With myXmlConfig.DocumentElement
                For Each myElem As Xml.XmlNode In .ChildNodes
                    With myElem

                        'Se nella configurazione non esiste il nodo, lo inserisco
                        If Not VerificaEsistenzaNodo(myElem, "VolumeLabelUSB") Then
                            Dim myFileConfigurazione As String = pathCartellaConfig() & ConfigXmlFile

                            Dim myNewElem As Xml.XmlNode = myXmlConfig.CreateNode(Xml.XmlNodeType.Element, "VolumeLabelUSB", "")
                            myNewElem.InnerText = ""
                            myElem.AppendChild(myNewElem)
                            ' This save happens inside the Try, so a failed write is also
                            ' swallowed and reported to the caller as Nothing.
                            SalvaConfigGeneraleSicuro(myXmlConfig, myFileConfigurazione)
                        End If

                        For Each elemento As Xml.XmlNode In myElem.ChildNodes
                            Select Case elemento.Name
                                ' Trimmed, so a label stored as "BACKUP " reads back as "BACKUP".
                                Case "VolumeLabelUSB" : Vb_lista = Trim(elemento.InnerText)
                            End Select
                        Next

                    End With
                Next
            End With

            Return Vb_lista
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Stores the trimmed label in existing VolumeLabelUSB elements. There is no Try here, so
    ''' failures from loading or saving reach the caller, unlike the getter. The element is not
    ''' created when absent.
    ''' </summary>
    Public Sub _AggVolumelLabelUSBPen(strVolumeLabel As String)

        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        With myXmlConfig.DocumentElement
            For Each myElem As Xml.XmlNode In .ChildNodes
                With myElem
                    For Each elemento As Xml.XmlNode In myElem.ChildNodes
                        Select Case elemento.Name
                            ' For example, " BACKUP " is stored as "BACKUP".
                            Case "VolumeLabelUSB" : elemento.InnerText = Trim(strVolumeLabel)
                        End Select
                    Next
                    SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
                End With
            Next
        End With
    End Sub
    ''' <summary>
    ''' Reads the visColSc2StoricoFornitori flag as a Boolean and seeds "False" in each section that
    ''' lacks it. The element name orders StoricoFornitori the opposite way from the method name.
    ''' CBool on a string accepts "True" or "False" in any letter case and numeric text ("0" gives
    ''' False, any other number True). Empty or other text throws InvalidCastException, which is not
    ''' caught here.
    ''' </summary>
    Public Function _visColSc2FornitoriStorico() As Boolean
        Dim Vb_lista As Boolean

        VerificaEsistenzaFileConfig()

        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        ' Nothing assigned to a Boolean is False, so a root with no sections yields False.
        Vb_lista = Nothing

        With myXmlConfig.DocumentElement
            For Each myElem As Xml.XmlNode In .ChildNodes
                With myElem

                    If Not VerificaEsistenzaNodo(myElem, "visColSc2StoricoFornitori") Then
                        Dim myFileConfigurazione As String = pathCartellaConfig() & ConfigXmlFile

                        Dim myNewElem As Xml.XmlNode = myXmlConfig.CreateNode(Xml.XmlNodeType.Element, "visColSc2StoricoFornitori", "")
                        ' Stored as the text "False", which CBool below parses back to False in
                        ' this same pass.
                        myNewElem.InnerText = "False"
                        myElem.AppendChild(myNewElem)
                        SalvaConfigGeneraleSicuro(myXmlConfig, myFileConfigurazione)
                    End If

                    For Each elemento As Xml.XmlNode In myElem.ChildNodes
                        Select Case elemento.Name
                            ' The last match wins across sections. For example, "True" in section
                            ' A and "False" in section B returns False.
                            Case "visColSc2StoricoFornitori" : Vb_lista = CBool(elemento.InnerText)
                        End Select
                    Next

                End With
            Next
        End With

        Return Vb_lista
    End Function

    ''' <summary>
    ''' Same sequence for visColSc3StoricoFornitori, with a "False" default and the same CBool
    ''' parsing rules and exceptions as _visColSc2FornitoriStorico.
    ''' </summary>
    Public Function _visColSc3FornitoriStorico() As Boolean
        Dim Vb_lista As Boolean

        VerificaEsistenzaFileConfig()

        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        ' Gives the False fallback for a root without child elements.
        Vb_lista = Nothing

        With myXmlConfig.DocumentElement
            For Each myElem As Xml.XmlNode In .ChildNodes
                With myElem

                    If Not VerificaEsistenzaNodo(myElem, "visColSc3StoricoFornitori") Then
                        Dim myFileConfigurazione As String = pathCartellaConfig() & ConfigXmlFile

                        Dim myNewElem As Xml.XmlNode = myXmlConfig.CreateNode(Xml.XmlNodeType.Element, "visColSc3StoricoFornitori", "")
                        myNewElem.InnerText = "False"
                        myElem.AppendChild(myNewElem)
                        SalvaConfigGeneraleSicuro(myXmlConfig, myFileConfigurazione)
                    End If

                    For Each elemento As Xml.XmlNode In myElem.ChildNodes
                        Select Case elemento.Name
                            ' A hand-edited value such as "yes" makes CBool throw, and the
                            ' exception propagates out of this function.
                            Case "visColSc3StoricoFornitori" : Vb_lista = CBool(elemento.InnerText)
                        End Select
                    Next

                End With
            Next
        End With

        Return Vb_lista
    End Function

    ''' <summary>
    ''' Returns the trimmed PathLogoPiePagina text and adds an empty default where it is missing.
    ''' The element name has a leading capital and XML names are case-sensitive, so the stored
    ''' element must be spelled exactly so.
    ''' </summary>
    Public Function _pathFileLogoPiePagina() As String
        Dim Vb_lista As String

        VerificaEsistenzaFileConfig()

        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        With myXmlConfig.DocumentElement
            For Each myElem As Xml.XmlNode In .ChildNodes
                With myElem

                    If Not VerificaEsistenzaNodo(myElem, "PathLogoPiePagina") Then
                        Dim myFileConfigurazione As String = pathCartellaConfig() & ConfigXmlFile

                        Dim myNewElem As Xml.XmlNode = myXmlConfig.CreateNode(Xml.XmlNodeType.Element, "PathLogoPiePagina", "")
                        myNewElem.InnerText = ""
                        myElem.AppendChild(myNewElem)
                        SalvaConfigGeneraleSicuro(myXmlConfig, myFileConfigurazione)
                    End If

                    For Each elemento As Xml.XmlNode In myElem.ChildNodes
                        Select Case elemento.Name
                            ' Returns Nothing only when the root has no sections; otherwise it
                            ' returns at least the seeded "".
                            Case "PathLogoPiePagina" : Vb_lista = Trim(elemento.InnerText)
                        End Select
                    Next

                End With
            Next
        End With

        Return Vb_lista
    End Function

    ''' <summary>
    ''' Reads PathFileFattPA with the same seed, save and last-match rules as the other path
    ''' options, trimming the result.
    ''' </summary>
    Public Function _pathFileFattPA() As String
        Dim Vb_lista As String

        VerificaEsistenzaFileConfig()

        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        With myXmlConfig.DocumentElement
            For Each myElem As Xml.XmlNode In .ChildNodes
                With myElem

                    If Not VerificaEsistenzaNodo(myElem, "PathFileFattPA") Then
                        Dim myFileConfigurazione As String = pathCartellaConfig() & ConfigXmlFile

                        Dim myNewElem As Xml.XmlNode = myXmlConfig.CreateNode(Xml.XmlNodeType.Element, "PathFileFattPA", "")
                        myNewElem.InnerText = ""
                        myElem.AppendChild(myNewElem)
                        ' Saved once per section lacking the element, before the read loop below
                        ' picks the new empty value up.
                        SalvaConfigGeneraleSicuro(myXmlConfig, myFileConfigurazione)
                    End If

                    For Each elemento As Xml.XmlNode In myElem.ChildNodes
                        Select Case elemento.Name
                            Case "PathFileFattPA" : Vb_lista = Trim(elemento.InnerText)
                        End Select
                    Next

                End With
            Next
        End With

        Return Vb_lista
    End Function


    ''' <summary>
    ''' Reads the element PathFileNotaArticoli, whose name differs from the method name. It is
    ''' trimmed, with an empty default added where missing.
    ''' </summary>
    Public Function _PathFileRegNoteArtDaOrdinare() As String
        Dim Vb_lista As String

        VerificaEsistenzaFileConfig()

        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        With myXmlConfig.DocumentElement
            For Each myElem As Xml.XmlNode In .ChildNodes
                With myElem

                    If Not VerificaEsistenzaNodo(myElem, "PathFileNotaArticoli") Then
                        Dim myFileConfigurazione As String = pathCartellaConfig() & ConfigXmlFile

                        Dim myNewElem As Xml.XmlNode = myXmlConfig.CreateNode(Xml.XmlNodeType.Element, "PathFileNotaArticoli", "")
                        myNewElem.InnerText = ""
                        myElem.AppendChild(myNewElem)
                        SalvaConfigGeneraleSicuro(myXmlConfig, myFileConfigurazione)
                    End If

                    For Each elemento As Xml.XmlNode In myElem.ChildNodes
                        Select Case elemento.Name
                            ' Lookup uses the element's own name, so renaming the method alone
                            ' leaves the stored option unaffected.
                            Case "PathFileNotaArticoli" : Vb_lista = Trim(elemento.InnerText)
                        End Select
                    Next

                End With
            Next
        End With

        Return Vb_lista
    End Function

    ''' <summary>
    ''' Returns Associa_ArtConMagazzino as a String without Trim, so any surrounding whitespace in
    ''' the file reaches the caller. The seeded default is "".
    ''' </summary>
    Public Function _Associazione_Artmagazzino() As String
        Dim Vb_lista As String

        VerificaEsistenzaFileConfig()

        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        With myXmlConfig.DocumentElement
            For Each myElem As Xml.XmlNode In .ChildNodes
                With myElem

                    If Not VerificaEsistenzaNodo(myElem, "Associa_ArtConMagazzino") Then
                        Dim myFileConfigurazione As String = pathCartellaConfig() & ConfigXmlFile

                        Dim myNewElem As Xml.XmlNode = myXmlConfig.CreateNode(Xml.XmlNodeType.Element, "Associa_ArtConMagazzino", "")
                        myNewElem.InnerText = ""
                        myElem.AppendChild(myNewElem)
                        SalvaConfigGeneraleSicuro(myXmlConfig, myFileConfigurazione)
                    End If

                    For Each elemento As Xml.XmlNode In myElem.ChildNodes
                        Select Case elemento.Name
                            ' No conversion is applied; the caller receives the stored text as it
                            ' is and must interpret it.
                            Case "Associa_ArtConMagazzino" : Vb_lista = elemento.InnerText
                        End Select
                    Next

                End With
            Next
        End With

        Return Vb_lista
    End Function

    ''' <summary>
    ''' Same untrimmed string read for Associa_ArtAssemblato, with an empty default added to each
    ''' section lacking it.
    ''' </summary>
    Public Function _Associazione_ArtAssemblato() As String
        Dim Vb_lista As String

        VerificaEsistenzaFileConfig()

        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        With myXmlConfig.DocumentElement
            For Each myElem As Xml.XmlNode In .ChildNodes
                With myElem

                    If Not VerificaEsistenzaNodo(myElem, "Associa_ArtAssemblato") Then
                        Dim myFileConfigurazione As String = pathCartellaConfig() & ConfigXmlFile

                        Dim myNewElem As Xml.XmlNode = myXmlConfig.CreateNode(Xml.XmlNodeType.Element, "Associa_ArtAssemblato", "")
                        myNewElem.InnerText = ""
                        myElem.AppendChild(myNewElem)
                        SalvaConfigGeneraleSicuro(myXmlConfig, myFileConfigurazione)
                    End If

                    For Each elemento As Xml.XmlNode In myElem.ChildNodes
                        Select Case elemento.Name
                            ' Last section wins, as with the other options.
                            Case "Associa_ArtAssemblato" : Vb_lista = elemento.InnerText
                        End Select
                    Next

                End With
            Next
        End With

        Return Vb_lista
    End Function

    ''' <summary>
    ''' Same untrimmed string read for Associa_ArtLottiEScadenza; the method name drops the "Art"
    ''' that the element name carries.
    ''' </summary>
    Public Function _Associazione_LottiEScadenza() As String
        Dim Vb_lista As String

        VerificaEsistenzaFileConfig()

        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        With myXmlConfig.DocumentElement
            For Each myElem As Xml.XmlNode In .ChildNodes
                With myElem

                    If Not VerificaEsistenzaNodo(myElem, "Associa_ArtLottiEScadenza") Then
                        Dim myFileConfigurazione As String = pathCartellaConfig() & ConfigXmlFile

                        Dim myNewElem As Xml.XmlNode = myXmlConfig.CreateNode(Xml.XmlNodeType.Element, "Associa_ArtLottiEScadenza", "")
                        myNewElem.InnerText = ""
                        myElem.AppendChild(myNewElem)
                        SalvaConfigGeneraleSicuro(myXmlConfig, myFileConfigurazione)
                    End If

                    For Each elemento As Xml.XmlNode In myElem.ChildNodes
                        Select Case elemento.Name
                            ' Returns the raw text, e.g. " 1" keeps its leading space.
                            Case "Associa_ArtLottiEScadenza" : Vb_lista = elemento.InnerText
                        End Select
                    Next

                End With
            Next
        End With

        Return Vb_lista
    End Function
    ''' <summary>
    ''' Same untrimmed read for Associa_ArtConSeriale, seeding "" where absent.
    ''' </summary>
    Public Function _Associazione_ArtConSeriale() As String
        Dim Vb_lista As String

        VerificaEsistenzaFileConfig()

        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        With myXmlConfig.DocumentElement
            For Each myElem As Xml.XmlNode In .ChildNodes
                With myElem

                    If Not VerificaEsistenzaNodo(myElem, "Associa_ArtConSeriale") Then
                        Dim myFileConfigurazione As String = pathCartellaConfig() & ConfigXmlFile

                        Dim myNewElem As Xml.XmlNode = myXmlConfig.CreateNode(Xml.XmlNodeType.Element, "Associa_ArtConSeriale", "")
                        myNewElem.InnerText = ""
                        myElem.AppendChild(myNewElem)
                        SalvaConfigGeneraleSicuro(myXmlConfig, myFileConfigurazione)
                    End If

                    For Each elemento As Xml.XmlNode In myElem.ChildNodes
                        Select Case elemento.Name
                            ' Nothing is returned only when the root has no child elements.
                            Case "Associa_ArtConSeriale" : Vb_lista = elemento.InnerText
                        End Select
                    Next

                End With
            Next
        End With

        Return Vb_lista
    End Function

    ''' <summary>
    ''' Same untrimmed read for Associa_ArtTaglieEColori, seeding "" where absent.
    ''' </summary>
    Public Function _Associazione_ArtTaglieEColori() As String
        Dim Vb_lista As String

        VerificaEsistenzaFileConfig()

        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        With myXmlConfig.DocumentElement
            For Each myElem As Xml.XmlNode In .ChildNodes
                With myElem

                    If Not VerificaEsistenzaNodo(myElem, "Associa_ArtTaglieEColori") Then
                        Dim myFileConfigurazione As String = pathCartellaConfig() & ConfigXmlFile

                        Dim myNewElem As Xml.XmlNode = myXmlConfig.CreateNode(Xml.XmlNodeType.Element, "Associa_ArtTaglieEColori", "")
                        myNewElem.InnerText = ""
                        myElem.AppendChild(myNewElem)
                        SalvaConfigGeneraleSicuro(myXmlConfig, myFileConfigurazione)
                    End If

                    For Each elemento As Xml.XmlNode In myElem.ChildNodes
                        Select Case elemento.Name
                            ' Any whitespace around the stored text is kept, unlike the path
                            ' options above.
                            Case "Associa_ArtTaglieEColori" : Vb_lista = elemento.InnerText
                        End Select
                    Next

                End With
            Next
        End With

        Return Vb_lista
    End Function


    ''' <summary>
    ''' Reads the DataProdLottoUgualeADataDoc flag as a Boolean and seeds "False" where it is
    ''' missing. CBool parsing follows the same rules as the supplier-history flags: "True"/"False"
    ''' or numeric text are accepted, and anything else throws.
    ''' </summary>
    Public Function _DataProdLottoUgualeADataDoc() As Boolean
        Dim Vb_lista As Boolean

        VerificaEsistenzaFileConfig()

        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        ' Boolean default False covers a root with no sections.
        Vb_lista = Nothing

        With myXmlConfig.DocumentElement
            For Each myElem As Xml.XmlNode In .ChildNodes
                With myElem

                    If Not VerificaEsistenzaNodo(myElem, "DataProdLottoUgualeADataDoc") Then
                        Dim myFileConfigurazione As String = pathCartellaConfig() & ConfigXmlFile

                        Dim myNewElem As Xml.XmlNode = myXmlConfig.CreateNode(Xml.XmlNodeType.Element, "DataProdLottoUgualeADataDoc", "")
                        ' Seeded as "False", so a new configuration reports False until the text
                        ' is changed to "True" or a non-zero number.
                        myNewElem.InnerText = "False"
                        myElem.AppendChild(myNewElem)
                        SalvaConfigGeneraleSicuro(myXmlConfig, myFileConfigurazione)
                    End If

                    For Each elemento As Xml.XmlNode In myElem.ChildNodes
                        Select Case elemento.Name
                            ' CBool("TRUE") is True, CBool("0") is False, and CBool("") throws
                            ' InvalidCastException here.
                            Case "DataProdLottoUgualeADataDoc" : Vb_lista = CBool(elemento.InnerText)
                        End Select
                    Next

                End With
            Next
        End With

        Return Vb_lista
    End Function
End Module
