Imports System.Data.SqlClient
Imports System.Xml

Partial Module Mod_CreaFileConfig

    ''' <summary>
    ''' Returns the panel button back colour as text. It walks every top-level section of the
    ''' settings document. Any section lacking BackColorPulsantePannello gets that element added
    ''' with "-1" before the section is scanned. Each section overwrites the result, so when several
    ''' sections hold the element, the last one read wins.
    ''' </summary>
    Function _ColorSfondoPulsantePannello() As String
        VerificaEsistenzaFileConfig()
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() + ConfigXmlFile)
        Dim myNode, WorkNode, n, myNodeToAdd As XmlNode
        Dim strPathFile As String
        myNode = myXmlConfig.DocumentElement
        ' From here myNode is reused as the current section and no longer points at the document
        ' element; the inner checks and appends act on that section only.
        For Each n In myNode.ChildNodes
            myNode = n
            ' The add-if-missing step runs once per section, so a document whose three sections
            ' all lack the element gains three new nodes and is saved three times in one call.
            If VerificaEsistenzaNodo(myNode, "BackColorPulsantePannello") = False Then
                'Risulta mancante il nodo in questa sezione 
                strPathFile = pathCartellaConfig() + ConfigXmlFile
                ' The element is created with an empty namespace, matching the plain element names
                ' that the read loop compares against.
                myNodeToAdd = myXmlConfig.CreateNode(XmlNodeType.Element, "BackColorPulsantePannello", "")
                myNodeToAdd.InnerText = "-1"
                myNode.AppendChild(myNodeToAdd)
                ' Saving at once writes the default to disk even if the caller never uses the
                ' returned value; later calls then find the node and skip this branch.
                SalvaConfigGeneraleSicuro(myXmlConfig, strPathFile)
            End If

            ' The scan runs after the append, so a default added a moment earlier is returned by
            ' this same call.
            For Each WorkNode In myNode.ChildNodes
                If WorkNode.Name = "BackColorPulsantePannello" Then
                    _ColorSfondoPulsantePannello = Trim(WorkNode.InnerText)
                End If
            Next
        Next



    End Function
    ''' <summary>
    ''' Background image setting for panel buttons, using the same add-if-missing-then-read pass
    ''' over each section. A missing node is created with the text "Nessuna", and that text is what
    ''' callers receive the first time.
    ''' </summary>
    Function _ImmagineSfondoPulsante() As String
        VerificaEsistenzaFileConfig()
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() + ConfigXmlFile)
        Dim myNode, WorkNode, n, myNodeToAdd As XmlNode
        Dim strPathFile As String
        myNode = myXmlConfig.DocumentElement
        For Each n In myNode.ChildNodes
            myNode = n
            If VerificaEsistenzaNodo(myNode, "SfondoPulsantePannello") = False Then
                'Risulta mancante il nodo in questa sezione 
                strPathFile = pathCartellaConfig() + ConfigXmlFile
                myNodeToAdd = myXmlConfig.CreateNode(XmlNodeType.Element, "SfondoPulsantePannello", "")
                myNodeToAdd.InnerText = "Nessuna"
                myNode.AppendChild(myNodeToAdd)
                SalvaConfigGeneraleSicuro(myXmlConfig, strPathFile)
            End If

            For Each WorkNode In myNode.ChildNodes
                If WorkNode.Name = "SfondoPulsantePannello" Then
                    _ImmagineSfondoPulsante = Trim(WorkNode.InnerText)
                End If
            Next
        Next


    End Function

    ''' <summary>
    ''' Font size for panel buttons, returned as text for callers to convert. The last section
    ''' decides the result. Example: with two sections where the first holds "12" and the second
    ''' lacks the node, the second gets "9" appended and saved, and the call returns "9", not "12".
    ''' </summary>
    Function _DimFontPulsantePannello() As String
        VerificaEsistenzaFileConfig()
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() + ConfigXmlFile)
        Dim myNode, WorkNode, n, myNodeToAdd As XmlNode
        Dim strPathFile As String
        myNode = myXmlConfig.DocumentElement
        For Each n In myNode.ChildNodes
            myNode = n
            If VerificaEsistenzaNodo(myNode, "DimFontPulsantePannello") = False Then
                'Risulta mancante il nodo in questa sezione 
                strPathFile = pathCartellaConfig() + ConfigXmlFile
                myNodeToAdd = myXmlConfig.CreateNode(XmlNodeType.Element, "DimFontPulsantePannello", "")
                myNodeToAdd.InnerText = "9"
                myNode.AppendChild(myNodeToAdd)
                SalvaConfigGeneraleSicuro(myXmlConfig, strPathFile)
            End If

            For Each WorkNode In myNode.ChildNodes
                If WorkNode.Name = "DimFontPulsantePannello" Then
                    _DimFontPulsantePannello = Trim(WorkNode.InnerText)
                End If
            Next
        Next


    End Function

    ''' <summary>
    ''' Font name for panel buttons. "Microsoft Sans Serif" is written into any section lacking the
    ''' node, and the trimmed text of the last section holding it is returned.
    ''' </summary>
    Public Function _NomeFontPulsantePannello() As String
        VerificaEsistenzaFileConfig()
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() + ConfigXmlFile)
        Dim myNode, WorkNode, n, myNodeToAdd As XmlNode
        Dim strPathFile As String
        myNode = myXmlConfig.DocumentElement
        For Each n In myNode.ChildNodes
            myNode = n
            If VerificaEsistenzaNodo(myNode, "NomeFontPulsantePannello") = False Then
                'Risulta mancante il nodo in questa sezione 
                strPathFile = pathCartellaConfig() + ConfigXmlFile
                myNodeToAdd = myXmlConfig.CreateNode(XmlNodeType.Element, "NomeFontPulsantePannello", "")
                myNodeToAdd.InnerText = "Microsoft Sans Serif"
                myNode.AppendChild(myNodeToAdd)
                SalvaConfigGeneraleSicuro(myXmlConfig, strPathFile)
            End If

            For Each WorkNode In myNode.ChildNodes
                If WorkNode.Name = "NomeFontPulsantePannello" Then
                    _NomeFontPulsantePannello = Trim(WorkNode.InnerText)
                End If
            Next
        Next
    End Function

    ''' <summary>
    ''' Fore colour for panel buttons. The default is stored as the text "-16777056" and returned
    ''' trimmed like the other string settings, so converting it to a colour is up to the caller.
    ''' </summary>
    Public Function _ForeColorPulsantePannello() As String
        VerificaEsistenzaFileConfig()
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() + ConfigXmlFile)
        Dim myNode, WorkNode, n, myNodeToAdd As XmlNode
        Dim strPathFile As String
        myNode = myXmlConfig.DocumentElement
        For Each n In myNode.ChildNodes
            myNode = n
            If VerificaEsistenzaNodo(myNode, "ForeColorPulsantePannello") = False Then
                'Risulta mancante il nodo in questa sezione 
                strPathFile = pathCartellaConfig() + ConfigXmlFile
                myNodeToAdd = myXmlConfig.CreateNode(XmlNodeType.Element, "ForeColorPulsantePannello", "")
                myNodeToAdd.InnerText = "-16777056"
                myNode.AppendChild(myNodeToAdd)
                SalvaConfigGeneraleSicuro(myXmlConfig, strPathFile)
            End If

            For Each WorkNode In myNode.ChildNodes
                If WorkNode.Name = "ForeColorPulsantePannello" Then
                    _ForeColorPulsantePannello = Trim(WorkNode.InnerText)
                End If
            Next
        Next
    End Function

    ''' <summary>
    ''' Reads AutoSizeRows with "False" as the default it adds. The trimmed text is converted
    ''' implicitly to Boolean on assignment, so "True" or "False" (any case) or a number work, while
    ''' other text raises InvalidCastException. With no node anywhere the function returns False.
    ''' </summary>
    Public Function _ReadAutoSizeRows() As Boolean
        VerificaEsistenzaFileConfig()
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() + ConfigXmlFile)
        Dim myNode, WorkNode, n, myNodeToAdd As XmlNode
        Dim strPathFile As String
        myNode = myXmlConfig.DocumentElement
        For Each n In myNode.ChildNodes
            myNode = n
            If VerificaEsistenzaNodo(myNode, "AutoSizeRows") = False Then
                'Risulta mancante il nodo in questa sezione 
                strPathFile = pathCartellaConfig() + ConfigXmlFile
                myNodeToAdd = myXmlConfig.CreateNode(XmlNodeType.Element, "AutoSizeRows", "")
                myNodeToAdd.InnerText = "False"
                myNode.AppendChild(myNodeToAdd)
                SalvaConfigGeneraleSicuro(myXmlConfig, strPathFile)
            End If

            For Each WorkNode In myNode.ChildNodes
                If WorkNode.Name = "AutoSizeRows" Then
                    _ReadAutoSizeRows = Trim(WorkNode.InnerText)
                End If
            Next
        Next
    End Function

    ''' <summary>
    ''' Writes the flag into every existing AutoSizeRows node, stored as the Boolean's text "True"
    ''' or "False" that _ReadAutoSizeRows converts back. Sections without the node are left as they
    ''' are, because this method never creates it.
    ''' </summary>
    Public Sub _Agg_AutoSizeRows(bitIMposta As Boolean)
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() + ConfigXmlFile)
        Dim myNode, WorkNode, n As XmlNode
        myNode = myXmlConfig.DocumentElement
        For Each n In myNode.ChildNodes
            myNode = n
            For Each WorkNode In myNode.ChildNodes
                If WorkNode.Name = "AutoSizeRows" Then
                    WorkNode.InnerText = bitIMposta
                End If
            Next
            ' The save sits inside the outer loop, so the whole document is written once per
            ' top-level section, including sections where nothing changed.
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() + ConfigXmlFile)
        Next
    End Sub

    ''' <summary>
    ''' Writes DataProdLottoUgualeADataDoc the same way: only nodes that already exist change, the
    ''' value is stored as "True" or "False", and the file is saved once per section.
    ''' </summary>
    Public Sub _Agg_DataProdLottoUgualeADataDoc(bitIMposta As Boolean)
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() + ConfigXmlFile)
        Dim myNode, WorkNode, n As XmlNode
        myNode = myXmlConfig.DocumentElement
        For Each n In myNode.ChildNodes
            myNode = n
            For Each WorkNode In myNode.ChildNodes
                If WorkNode.Name = "DataProdLottoUgualeADataDoc" Then
                    WorkNode.InnerText = bitIMposta
                End If
            Next
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() + ConfigXmlFile)
        Next
    End Sub

    ''' <summary>
    ''' Read-only lookup of IDCassaVBanca. Unlike the button settings, a missing node is not created
    ''' here. If no section holds it, the function returns Nothing; otherwise it returns the trimmed
    ''' text of the last match.
    ''' </summary>
    Public Function _IdentificativoCASSA() As String
        VerificaEsistenzaFileConfig()
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() + ConfigXmlFile)
        Dim myNode, WorkNode, n, myNodeToAdd As XmlNode
        Dim strPathFile As String

        myNode = myXmlConfig.DocumentElement
        For Each n In myNode.ChildNodes
            myNode = n
            For Each WorkNode In myNode.ChildNodes
                If WorkNode.Name = "IDCassaVBanca" Then
                    _IdentificativoCASSA = Trim(WorkNode.InnerText)
                End If
            Next
        Next
    End Function

    ''' <summary>
    ''' LoginPredefinito is converted implicitly to Boolean from its untrimmed text. The result is
    ''' False when no section holds the node, and the conversion raises InvalidCastException for
    ''' text that is not a Boolean or a number.
    ''' </summary>
    Public Function _bitAttivaLOginPredefinito() As Boolean
        VerificaEsistenzaFileConfig()
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() + ConfigXmlFile)
        Dim myNode, WorkNode, n, myNodeToAdd As XmlNode
        Dim strPathFile As String

        myNode = myXmlConfig.DocumentElement
        For Each n In myNode.ChildNodes
            myNode = n
            For Each WorkNode In myNode.ChildNodes
                If WorkNode.Name = "LoginPredefinito" Then
                    _bitAttivaLOginPredefinito = WorkNode.InnerText
                End If
            Next
        Next
    End Function

    ''' <summary>
    ''' Collects the trimmed IDUtentePredefinito text from the last section holding it. The
    ''' conversion happens once, after both loops end, so only that final text is checked.
    ''' </summary>
    Public Function _IdUtentePredefinito() As Integer
        VerificaEsistenzaFileConfig()
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() + ConfigXmlFile)
        Dim myNode, WorkNode, n, myNodeToAdd As XmlNode
        Dim strPathFile As String
        Dim strIdUtente As String

        myNode = myXmlConfig.DocumentElement
        For Each n In myNode.ChildNodes
            myNode = n
            For Each WorkNode In myNode.ChildNodes
                If WorkNode.Name = "IDUtentePredefinito" Then
                    strIdUtente = Trim(WorkNode.InnerText)
                End If
            Next
        Next
        ' CInt raises InvalidCastException when the stored text is not numeric, for example an
        ' empty element.
        Return CInt(strIdUtente)
    End Function

    ''' <summary>
    ''' Path of the ECR exchange file, read without adding a default. The result is Nothing when the
    ''' node is absent and the last section's value when several have it.
    ''' </summary>
    Public Function _PathFileScambioECR() As String
        VerificaEsistenzaFileConfig()
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() + ConfigXmlFile)
        Dim myNode, WorkNode, n, myNodeToAdd As XmlNode
        Dim strPathFile As String

        myNode = myXmlConfig.DocumentElement
        For Each n In myNode.ChildNodes
            myNode = n
            For Each WorkNode In myNode.ChildNodes
                If WorkNode.Name = "PercorsoFileECR" Then
                    _PathFileScambioECR = Trim(WorkNode.InnerText)
                End If
            Next
        Next
    End Function
    ''' <summary>
    ''' ECR unlock code, read the same way: trimmed, last match wins, no default written.
    ''' </summary>
    Public Function _CodAttivazioneECR() As String
        VerificaEsistenzaFileConfig()
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() + ConfigXmlFile)
        Dim myNode, WorkNode, n, myNodeToAdd As XmlNode
        Dim strPathFile As String

        myNode = myXmlConfig.DocumentElement
        For Each n In myNode.ChildNodes
            myNode = n
            For Each WorkNode In myNode.ChildNodes
                If WorkNode.Name = "CodiceSbloccoECR" Then
                    _CodAttivazioneECR = Trim(WorkNode.InnerText)
                End If
            Next
        Next
    End Function
    ''' <summary>
    ''' ECR model name. Read-only, trimmed, and Nothing if PercorsoFileECR's neighbour ModelloECR is
    ''' missing from every section.
    ''' </summary>
    Public Function _LeggiModelloECR() As String
        VerificaEsistenzaFileConfig()
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() + ConfigXmlFile)
        Dim myNode, WorkNode, n, myNodeToAdd As XmlNode
        Dim strPathFile As String

        myNode = myXmlConfig.DocumentElement
        For Each n In myNode.ChildNodes
            myNode = n
            For Each WorkNode In myNode.ChildNodes
                If WorkNode.Name = "ModelloECR" Then
                    _LeggiModelloECR = Trim(WorkNode.InnerText)
                End If
            Next
        Next
    End Function

    ''' <summary>
    ''' Folder for PDF files, read-only and trimmed. Callers get Nothing, not an empty string, when
    ''' no section holds PercorsoFilePDF.
    ''' </summary>
    Public Function _PathFilePDF() As String
        VerificaEsistenzaFileConfig()
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() + ConfigXmlFile)
        Dim myNode, WorkNode, n, myNodeToAdd As XmlNode
        Dim strPathFile As String

        myNode = myXmlConfig.DocumentElement
        For Each n In myNode.ChildNodes
            myNode = n
            For Each WorkNode In myNode.ChildNodes
                If WorkNode.Name = "PercorsoFilePDF" Then
                    _PathFilePDF = Trim(WorkNode.InnerText)
                End If
            Next
        Next
    End Function

    ''' <summary>
    ''' AvvisaScadenze flag, converted implicitly to Boolean without trimming. It yields False when
    ''' absent and raises InvalidCastException on text that is not a Boolean or a number.
    ''' </summary>
    Public Function _AvvisaScadenze() As Boolean
        VerificaEsistenzaFileConfig()
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() + ConfigXmlFile)
        Dim myNode, WorkNode, n, myNodeToAdd As XmlNode
        Dim strPathFile As String

        myNode = myXmlConfig.DocumentElement
        For Each n In myNode.ChildNodes
            myNode = n

            For Each WorkNode In myNode.ChildNodes
                If WorkNode.Name = "AvvisaScadenze" Then
                    _AvvisaScadenze = WorkNode.InnerText
                End If
            Next
        Next
    End Function

    ''' <summary>
    ''' Days of notice before deadlines. The untrimmed text is converted implicitly to Integer, so
    ''' non-numeric text raises InvalidCastException, and the result is 0 when no section holds
    ''' NumGGPreavvisoScad.
    ''' </summary>
    Public Function _NumGGPreavvScad() As Integer
        VerificaEsistenzaFileConfig()
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() + ConfigXmlFile)
        Dim myNode, WorkNode, n, myNodeToAdd As XmlNode
        Dim strPathFile As String

        myNode = myXmlConfig.DocumentElement
        For Each n In myNode.ChildNodes
            myNode = n

            For Each WorkNode In myNode.ChildNodes
                If WorkNode.Name = "NumGGPreavvisoScad" Then
                    _NumGGPreavvScad = WorkNode.InnerText
                End If
            Next
        Next
    End Function

    ''' <summary>
    ''' COM port name for the ECR, trimmed. The result is Nothing when absent, and no default is
    ''' added.
    ''' </summary>
    Public Function _PortaCOM_ECR() As String
        VerificaEsistenzaFileConfig()
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() + ConfigXmlFile)
        Dim myNode, WorkNode, n, myNodeToAdd As XmlNode

        myNode = myXmlConfig.DocumentElement
        For Each n In myNode.ChildNodes
            myNode = n
            For Each WorkNode In myNode.ChildNodes
                If WorkNode.Name = "PortaCOM" Then
                    _PortaCOM_ECR = Trim(WorkNode.InnerText)
                End If
            Next
        Next

    End Function

    ''' <summary>
    ''' Whether barcode reading is on for LeggiBarcodePersReparto, converted implicitly to Boolean
    ''' like the other flag readers. The result is False when the node is missing.
    ''' </summary>
    Public Function _VerAttivazLetturaBarcodePersonRep() As Boolean
        VerificaEsistenzaFileConfig()
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() + ConfigXmlFile)
        Dim myNode, WorkNode, n, myNodeToAdd As XmlNode
        Dim strPathFile As String

        myNode = myXmlConfig.DocumentElement
        For Each n In myNode.ChildNodes
            myNode = n
            For Each WorkNode In myNode.ChildNodes
                If WorkNode.Name = "LeggiBarcodePersReparto" Then
                    _VerAttivazLetturaBarcodePersonRep = WorkNode.InnerText
                End If
            Next
        Next
    End Function


    ''' <summary>
    ''' Sets visColSc2StoricoFornitori in every section that already has it, stored as "True" or
    ''' "False". The document is saved after each section, whether or not that section held the
    ''' node.
    ''' </summary>
    Public Sub _AggiornaSc2InStoricoFornitori(bitMostraCol As Boolean)
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() + ConfigXmlFile)
        Dim myNode, WorkNode, n As XmlNode

        myNode = myXmlConfig.DocumentElement
        For Each n In myNode.ChildNodes
            myNode = n
            For Each WorkNode In myNode.ChildNodes
                If WorkNode.Name = "visColSc2StoricoFornitori" Then
                    WorkNode.InnerText = bitMostraCol
                End If
            Next
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() + ConfigXmlFile)
        Next

    End Sub

    ''' <summary>
    ''' Same write pass for visColSc3StoricoFornitori. Sections without the node are untouched, and
    ''' one save runs per section.
    ''' </summary>
    Public Sub _AggiornaSc3InStoricoFornitori(bitMostraCol As Boolean)
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() + ConfigXmlFile)
        Dim myNode, WorkNode, n As XmlNode

        myNode = myXmlConfig.DocumentElement
        For Each n In myNode.ChildNodes
            myNode = n
            For Each WorkNode In myNode.ChildNodes
                If WorkNode.Name = "visColSc3StoricoFornitori" Then
                    WorkNode.InnerText = bitMostraCol
                End If
            Next
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() + ConfigXmlFile)
        Next
    End Sub

    ''' <summary>
    ''' Stores the path trimmed into every existing PathFileNotaArticoli node. No node is created
    ''' where it is missing, and the file is saved once per top-level section.
    ''' </summary>
    Public Sub _AggiornaPathFileRegNoteArtDaOrdinare(strPath As String)
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() + ConfigXmlFile)
        Dim myNode, WorkNode, n As XmlNode

        myNode = myXmlConfig.DocumentElement
        For Each n In myNode.ChildNodes
            myNode = n
            For Each WorkNode In myNode.ChildNodes
                If WorkNode.Name = "PathFileNotaArticoli" Then
                    WorkNode.InnerText = Trim(strPath)
                End If
            Next
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() + ConfigXmlFile)
        Next
    End Sub

End Module
