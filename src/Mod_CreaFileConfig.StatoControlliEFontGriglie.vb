Imports System.Data.OleDb
Imports System.Xml


Partial Module Mod_CreaFileConfig

    ''' <summary>
    ''' Returns the stored flag for one document type under the key "SaveDocNoConfirm_" plus the
    ''' number, so IDTipoDoc 3 reads "SaveDocNoConfirm_3"; a key that is missing is created as
    ''' "False", so a first call returns False.
    ''' </summary>
    Public Function _bitSalvaMOdificheDocNoConfirmAllaChiusura(ByVal IDTipoDoc As Integer) As Boolean


        ' The existence check runs before the load, so the load below always has a file path to
        ' work with on a first run.
        VerificaEsistenzaFileConfig()
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        Dim bitMostra As Boolean
        Dim nodoXml As XmlNode
        Dim nodoFiglio As XmlNode


        nodoXml = myXmlConfig.DocumentElement
        Dim nodoCorrente As XmlNode
        ' Each child of the root is treated as a section that gets its own copy of the key; the
        ' result is overwritten section by section, so the last section wins, and a root with no
        ' children leaves the result at False.
        For Each nodoCorrente In nodoXml.ChildNodes
            ' The missing key is appended and the whole document is saved at once, so the default
            ' reaches disk even if nothing else is ever written.
            If VerificaEsistenzaNodo(nodoCorrente, "SaveDocNoConfirm_" & IDTipoDoc) = False Then
                Dim strPath As String = pathCartellaConfig() & ConfigXmlFile
                Dim addNode As XmlNode = myXmlConfig.CreateNode(XmlNodeType.Element, "SaveDocNoConfirm_" & IDTipoDoc, "")
                addNode.InnerText = "False"
                nodoCorrente.AppendChild(addNode)
                SalvaConfigGeneraleSicuro(myXmlConfig, strPath)
            End If

            ' This scan runs after the append, so a key created just above is found here and its
            ' default is returned on the same call.
            For Each nodoFiglio In nodoCorrente.ChildNodes
                If nodoFiglio.Name = "SaveDocNoConfirm_" & IDTipoDoc Then
                    ' CBool accepts "True" or "False" in any case; other text raises an exception,
                    ' and with no Try in this function it reaches the caller.
                    bitMostra = CBool(nodoFiglio.InnerText)
                End If
            Next
        Next

        Return bitMostra

    End Function

    ''' <summary>
    ''' Only rewrites keys that already exist and never creates one, so the matching reader must
    ''' have run at least once for the value to be stored; otherwise the file is saved unchanged.
    ''' </summary>
    Public Sub _Agg_bitSalvaMOdificheDocNoConfirmAllaChiusura(ByVal IDTipoDoc As Integer, ByVal bitMostra As Boolean)

        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        Dim nodoXml As XmlNode
        nodoXml = myXmlConfig.DocumentElement
        Dim nodoFiglio As XmlNode
        For Each nodoCorrente As XmlNode In nodoXml.ChildNodes
            For Each nodoFiglio In nodoCorrente.ChildNodes
                If nodoFiglio.Name = "SaveDocNoConfirm_" & IDTipoDoc Then
                    ' Assigning a Boolean to InnerText converts it to "True" or "False", which
                    ' CBool in the reader parses back.
                    nodoFiglio.InnerText = bitMostra
                End If
            Next
            ' Saves once per section after its children are updated, so a root with one section
            ' writes the file once and a root with no sections writes nothing.
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next

    End Sub

    ''' <summary>
    ''' Returns the grid font size stored under "DimFont_" plus the form name, with 8 created as the
    ''' default when the key is absent.
    ''' </summary>
    Public Function _DimFontInDGrid(ByVal FormPadreDG As String) As Single


        VerificaEsistenzaFileConfig()

        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        Dim dimFont As Single
        Dim nodoXml As XmlNode
        Dim nodoFiglio As XmlNode


        nodoXml = myXmlConfig.DocumentElement
        Dim nodoCorrente As XmlNode
        For Each nodoCorrente In nodoXml.ChildNodes
            If VerificaEsistenzaNodo(nodoCorrente, "DimFont_" & FormPadreDG) = False Then
                Dim strPath As String = pathCartellaConfig() & ConfigXmlFile
                Dim addNode As XmlNode = myXmlConfig.CreateNode(XmlNodeType.Element, "DimFont_" & FormPadreDG, "")
                addNode.InnerText = "8"
                nodoCorrente.AppendChild(addNode)
                SalvaConfigGeneraleSicuro(myXmlConfig, strPath)

            End If


            For Each nodoFiglio In nodoCorrente.ChildNodes
                If nodoFiglio.Name = "DimFont_" & FormPadreDG Then
                    ' The text is converted to Single implicitly using the current culture, so "8"
                    ' gives 8.0; non-numeric text raises an exception that is not caught here.
                    dimFont = nodoFiglio.InnerText
                End If
            Next
        Next

        Return dimFont

    End Function

    ''' <summary>
    ''' Returns the grid font name for a form from "NomeFont_" plus the form name, trimmed of
    ''' surrounding spaces; a missing key is first created with a default face name.
    ''' </summary>
    Public Function _NomeFontInDGrid(ByVal FormPadreDG As String) As String


        VerificaEsistenzaFileConfig()

        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        Dim nomeFont As String
        Dim nodoXml As XmlNode
        Dim nodoFiglio As XmlNode


        nodoXml = myXmlConfig.DocumentElement
        Dim nodoCorrente As XmlNode
        For Each nodoCorrente In nodoXml.ChildNodes
            If VerificaEsistenzaNodo(nodoCorrente, "NomeFont_" & FormPadreDG) = False Then
                Dim strPath As String = pathCartellaConfig() & ConfigXmlFile
                Dim addNode As XmlNode = myXmlConfig.CreateNode(XmlNodeType.Element, "NomeFont_" & FormPadreDG, "")
                addNode.InnerText = "Microsoft Sans Serif"
                nodoCorrente.AppendChild(addNode)
                SalvaConfigGeneraleSicuro(myXmlConfig, strPath)
            End If


            For Each nodoFiglio In nodoCorrente.ChildNodes
                If nodoFiglio.Name = "NomeFont_" & FormPadreDG Then
                    ' Trimming here pairs with the trim in _Agg_NomeFontInDGrid, so padding never
                    ' reaches the caller.
                    nomeFont = Trim(nodoFiglio.InnerText)
                End If
            Next
        Next

        Return nomeFont

    End Function

    ''' <summary>
    ''' Overwrites the font name in every section that already has the key; the value is trimmed
    ''' before storing.
    ''' </summary>
    Public Sub _Agg_NomeFontInDGrid(ByVal FormPadreDG As String, ByVal strvalore As String)

        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        Dim nodoXml As XmlNode
        nodoXml = myXmlConfig.DocumentElement
        Dim nodoFiglio As XmlNode
        For Each nodoCorrente As XmlNode In nodoXml.ChildNodes
            For Each nodoFiglio In nodoCorrente.ChildNodes
                If nodoFiglio.Name = "NomeFont_" & FormPadreDG Then
                    nodoFiglio.InnerText = Trim(strvalore)
                End If
            Next
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next

    End Sub

    ''' <summary>
    ''' Writes a new grid font size, only for keys already created by _DimFontInDGrid.
    ''' </summary>
    Public Sub _Agg_DimFontInDGrid(ByVal FormPadreDG As String, ByVal valDimFont As Single)

        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        Dim nodoXml As XmlNode
        nodoXml = myXmlConfig.DocumentElement
        Dim nodoFiglio As XmlNode
        For Each nodoCorrente As XmlNode In nodoXml.ChildNodes
            For Each nodoFiglio In nodoCorrente.ChildNodes
                If nodoFiglio.Name = "DimFont_" & FormPadreDG Then
                    ' The Single becomes text through the current culture, so 9.5 may be stored as
                    ' "9.5" or "9,5"; the reader converts back with the same culture, so the value
                    ' only round-trips while that culture stays the same.
                    nodoFiglio.InnerText = valDimFont
                End If
            Next
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next

    End Sub

    ''' <summary>
    ''' Reads the trimmed "sourceDownload" text, creating it empty when absent; if the root has no
    ''' sections the variable is never set and Nothing is returned.
    ''' </summary>
    Public Function _sourceDownload() As String


        VerificaEsistenzaFileConfig()
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        Dim sourceDownload As String
        Dim nodoXml As XmlNode
        Dim nodoFiglio As XmlNode

        nodoXml = myXmlConfig.DocumentElement
        Dim nodoCorrente As XmlNode
        For Each nodoCorrente In nodoXml.ChildNodes
            If VerificaEsistenzaNodo(nodoCorrente, "sourceDownload") = False Then
                Dim strPath As String = pathCartellaConfig() & ConfigXmlFile
                Dim addNode As XmlNode = myXmlConfig.CreateNode(XmlNodeType.Element, "sourceDownload", "")
                addNode.InnerText = ""
                nodoCorrente.AppendChild(addNode)
                SalvaConfigGeneraleSicuro(myXmlConfig, strPath)
            End If

            For Each nodoFiglio In nodoCorrente.ChildNodes
                If nodoFiglio.Name = "sourceDownload" Then
                    sourceDownload = Trim(nodoFiglio.InnerText)
                End If
            Next
        Next

        Return sourceDownload


    End Function

    ''' <summary>
    ''' Reads a checkbox or option state from the key "Abilita_" &amp; strTipo &amp; "_" &amp;
    ''' strNomeForm; any exception, from loading or from parsing, ends in the Catch and returns
    ''' False.
    ''' </summary>
    Public Function _VisStatoCheckBox(ByVal strTipo As String, ByVal strNomeForm As String) As Boolean

        Try


            Dim ValoreXML As Boolean
            Dim nodoXml As XmlNode
            Dim nodoFiglio As XmlNode

            VerificaEsistenzaFileConfig()

            ' Builds the path from this literal instead of ConfigXmlFile, while _Agg_StatoCheckBox
            ' uses the field, so reader and writer reach the same file only when the two names
            ' match.
            Dim pathXmlConfig = "\ConfigGenerale.xml"
            CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & pathXmlConfig)

            nodoXml = myXmlConfig.DocumentElement

            For Each nodoPadre2 As XmlNode In nodoXml.ChildNodes
                If VerificaEsistenzaNodo(nodoPadre2, "Abilita_" & strTipo & "_" & strNomeForm) = False Then
                    Dim StrUrlXmlConfig As String = pathCartellaConfig() & pathXmlConfig
                    ' The composed key becomes an element name, so strTipo and strNomeForm must
                    ' together form a valid XML name (no spaces, for example).
                    Dim addNode As XmlNode = myXmlConfig.CreateNode(XmlNodeType.Element, "Abilita_" & strTipo & "_" & strNomeForm, "")
                    ' Sets the base default, which the later Ifs may replace: for
                    ' "opzStampaPrezzo" this line stores "False" and the check below changes it to
                    ' "True"; any type not listed keeps "False".
                    If strTipo = "chkModalitàTouch" Or strTipo = "opzUltimoPrezzoCliente" Then
                        addNode.InnerText = "True"
                    Else
                        addNode.InnerText = "False"
                    End If
                    If strTipo = "LampeggiaMnuImportaFIleXMLFatture" Then
                        addNode.InnerText = "True"
                    End If
                    If strTipo = "opzStampaBarcode" Then
                        addNode.InnerText = "True"
                    End If
                    If strTipo = "opzStampaDescrizione" Then
                        addNode.InnerText = "True"
                    End If
                    If strTipo = "opzStampaPrezzo" Then
                        addNode.InnerText = "True"
                    End If
                    If strTipo = "opzStampaIntest" Then
                        addNode.InnerText = "True"
                    End If
                    ' Restates "False" for this type, which already got it from the Else above;
                    ' the result is the same either way.
                    If strTipo = "chkStringa" Then
                        addNode.InnerText = "False"
                    End If
                    If strTipo = "chkCheckConnessione" Then
                        addNode.InnerText = "True"
                    End If
                    If strTipo = "chkFiltraInTempoReale" Then
                        addNode.InnerText = "True"
                    End If
                    nodoPadre2.AppendChild(addNode)
                    SalvaConfigGeneraleSicuro(myXmlConfig, StrUrlXmlConfig)
                End If

                For Each nodoFiglio In nodoPadre2.ChildNodes
                    If nodoFiglio.Name = "Abilita_" & strTipo & "_" & strNomeForm Then
                        ' Text that is not a Boolean makes CBool throw, which the Catch turns into
                        ' False without touching the stored value.
                        ValoreXML = CBool(nodoFiglio.InnerText)
                    End If
                Next
            Next

            Return ValoreXML
        Catch ex As Exception
            ' Also reached when DocumentElement is Nothing, so a file without a root reads as
            ' unchecked.
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Stores a checkbox state under the same composed key the reader uses; the key must already
    ''' exist, and exceptions are not caught.
    ''' </summary>
    Public Sub _Agg_StatoCheckBox(ByVal strTipo As String, ByVal strNomeForm As String, ByVal bitValore As Boolean)

        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        Dim nodoXml As XmlNode
        nodoXml = myXmlConfig.DocumentElement
        Dim nodoFiglio As XmlNode
        For Each nodoCorrente As XmlNode In nodoXml.ChildNodes
            For Each nodoFiglio In nodoCorrente.ChildNodes
                If nodoFiglio.Name = "Abilita_" & strTipo & "_" & strNomeForm Then
                    nodoFiglio.InnerText = bitValore
                End If
            Next
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next

    End Sub

    ''' <summary>
    ''' Reads a free-text setting from the same "Abilita_" key pattern as the checkbox methods;
    ''' exceptions return an empty string.
    ''' </summary>
    Public Function _VisStatoCampoTesto(ByVal strTipo As String, ByVal strNomeForm As String) As String

        Try
            Dim ValueXml As String = String.Empty

            VerificaEsistenzaFileConfig()
            CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
            Dim nodoXml As XmlNode
            Dim nodoFiglio As XmlNode
            nodoXml = myXmlConfig.DocumentElement

            For Each nodoPadre2 As XmlNode In nodoXml.ChildNodes
                If VerificaEsistenzaNodo(nodoPadre2, "Abilita_" & strTipo & "_" & strNomeForm) = False Then
                    Dim StrUrlXmlConfig As String = pathCartellaConfig() & ConfigXmlFile
                    Dim addNode As XmlNode = myXmlConfig.CreateNode(XmlNodeType.Element, "Abilita_" & strTipo & "_" & strNomeForm, "")
                    ' Only these five types get a non-empty default, stored as text for the caller
                    ' to interpret; any other strTipo gets an empty element, so the first read
                    ' returns "".
                    If strTipo = "LayoutPrintMode" Then addNode.InnerText = "WithImage"
                    If strTipo = "PrezzoArticoloInDoc" Then addNode.InnerText = "opzPrzListinoEScNominativo"
                    If strTipo = "PrezzoArticoloInDocAcquisto" Then addNode.InnerText = "opzPrezziEScontiAcqDaAnagrafica"
                    If strTipo = "SplitContainerVB" Then addNode.InnerText = "475"
                    If strTipo = "timeoutHttp" Then addNode.InnerText = "3000"
                    nodoPadre2.AppendChild(addNode)
                    SalvaConfigGeneraleSicuro(myXmlConfig, StrUrlXmlConfig)
                End If

                For Each nodoFiglio In nodoPadre2.ChildNodes
                    If nodoFiglio.Name = "Abilita_" & strTipo & "_" & strNomeForm Then
                        ValueXml = nodoFiglio.InnerText
                    End If
                Next
            Next
            ' Returned untrimmed, unlike the font name and path readers.
            Return ValueXml
        Catch ex As Exception
            Return String.Empty
        End Try

    End Function

    ''' <summary>
    ''' Writes text exactly as given, with no trimming, to keys that already exist.
    ''' </summary>
    Public Sub _Agg_StatoCampoTesto(ByVal strTipo As String, ByVal strNomeForm As String, ByVal Valore As String)

        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        Dim nodoXml As XmlNode
        nodoXml = myXmlConfig.DocumentElement
        Dim nodoFiglio As XmlNode
        For Each nodoCorrente As XmlNode In nodoXml.ChildNodes
            For Each nodoFiglio In nodoCorrente.ChildNodes
                If nodoFiglio.Name = "Abilita_" & strTipo & "_" & strNomeForm Then
                    nodoFiglio.InnerText = Valore
                End If
            Next
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next

    End Sub

    ''' <summary>
    ''' Returns the default search option for a dialog from "OpzPredef_" plus the form name,
    ''' creating it with the value "opzCheiniziaPerDescr" when absent.
    ''' </summary>
    Public Function _OpzPredefDlg(ByVal NomeForm As String) As String


        VerificaEsistenzaFileConfig()

        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        Dim strOpzPredefRicercaDlg As String
        Dim nodoXml As XmlNode
        Dim nodoFiglio As XmlNode


        nodoXml = myXmlConfig.DocumentElement
        Dim nodoCorrente As XmlNode
        For Each nodoCorrente In nodoXml.ChildNodes
            If VerificaEsistenzaNodo(nodoCorrente, "OpzPredef_" & NomeForm) = False Then
                Dim strPath As String = pathCartellaConfig() & ConfigXmlFile
                Dim addNode As XmlNode = myXmlConfig.CreateNode(XmlNodeType.Element, "OpzPredef_" & NomeForm, "")
                addNode.InnerText = "opzCheiniziaPerDescr"
                nodoCorrente.AppendChild(addNode)
                SalvaConfigGeneraleSicuro(myXmlConfig, strPath)
            End If

            For Each nodoFiglio In nodoCorrente.ChildNodes
                If nodoFiglio.Name = "OpzPredef_" & NomeForm Then
                    strOpzPredefRicercaDlg = nodoFiglio.InnerText
                End If
            Next
        Next

        Return strOpzPredefRicercaDlg


    End Function

    ''' <summary>
    ''' The value comes first and the form name second, the reverse of the other writers, so callers
    ''' must pass arguments in this order.
    ''' </summary>
    Public Sub _Agg_OpzPredefDlg(ByVal Valore As String, ByVal NomeForm As String)

        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        Dim nodoXml As XmlNode
        nodoXml = myXmlConfig.DocumentElement
        Dim nodoFiglio As XmlNode
        For Each nodoCorrente As XmlNode In nodoXml.ChildNodes
            For Each nodoFiglio In nodoCorrente.ChildNodes
                If nodoFiglio.Name = "OpzPredef_" & NomeForm Then
                    nodoFiglio.InnerText = Valore
                End If
            Next
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next

    End Sub

    ''' <summary>
    ''' Reads a saved string whose key is NomeOggetto &amp; "_" &amp; strNomeForm with no prefix, so
    ''' "txtFiltro" with "frmRicerca" uses "txtFiltro_frmRicerca"; a missing key is created empty.
    ''' </summary>
    Public Function _StringaPredefinita(ByVal NomeOggetto As String, ByVal strNomeForm As String) As String


        VerificaEsistenzaFileConfig()

        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        Dim strFiltroPredef As String
        Dim nodoXml As XmlNode
        Dim nodoFiglio As XmlNode


        nodoXml = myXmlConfig.DocumentElement
        Dim nodoCorrente As XmlNode
        For Each nodoCorrente In nodoXml.ChildNodes
            ' With no prefix, a NomeOggetto such as "Abilita_x" would address the same key as the
            ' checkbox methods with strTipo "x", since both compose identical names.
            If VerificaEsistenzaNodo(nodoCorrente, NomeOggetto & "_" & strNomeForm) = False Then
                Dim strPath As String = pathCartellaConfig() & ConfigXmlFile
                Dim addNode As XmlNode = myXmlConfig.CreateNode(XmlNodeType.Element, NomeOggetto & "_" & strNomeForm, "")
                addNode.InnerText = ""
                nodoCorrente.AppendChild(addNode)
                SalvaConfigGeneraleSicuro(myXmlConfig, strPath)
            End If

            For Each nodoFiglio In nodoCorrente.ChildNodes
                If nodoFiglio.Name = NomeOggetto & "_" & strNomeForm Then
                    strFiltroPredef = nodoFiglio.InnerText
                End If
            Next
        Next

        Return strFiltroPredef


    End Function


    ''' <summary>
    ''' Stores the string untrimmed under the same unprefixed key, only where it already exists.
    ''' </summary>
    Public Sub _Agg_StringaPredefinita(ByVal NomeOggetto As String, ByVal strNomeForm As String, ByVal NuovoValoreStringa As String)

        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        Dim nodoXml As XmlNode
        nodoXml = myXmlConfig.DocumentElement
        Dim nodoFiglio As XmlNode
        For Each nodoCorrente As XmlNode In nodoXml.ChildNodes
            For Each nodoFiglio In nodoCorrente.ChildNodes
                If nodoFiglio.Name = NomeOggetto & "_" & strNomeForm Then
                    nodoFiglio.InnerText = NuovoValoreStringa
                End If
            Next
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next

    End Sub

    ''' <summary>
    ''' Reads the trimmed bank-file path from "PathFileRiba", creating it empty when absent; returns
    ''' Nothing if the root has no sections.
    ''' </summary>
    Public Function _PathFileRiba() As String

        ' This local document hides the module field, so this method and _AggiornaPathFileRiba
        ' never change what myXmlConfig holds.
        Dim myXmlConfig As New XmlDocument
        ' Same literal file name as _AggiornaPathFileRiba, so this pair of methods always reads
        ' and writes one file regardless of ConfigXmlFile.
        Dim pathXmlConfig = "\ConfigGenerale.xml"

        VerificaEsistenzaFileConfig()
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & pathXmlConfig)

        Dim PathFileRiba As String

        Dim nodoXml As XmlNode
        nodoXml = myXmlConfig.DocumentElement

        For Each nodoPadre2 As XmlNode In nodoXml.ChildNodes
            If VerificaEsistenzaNodo(nodoPadre2, "PathFileRiba") = False Then
                Dim StrUrlXmlConfig As String = pathCartellaConfig() & pathXmlConfig
                Dim addNode As XmlNode = myXmlConfig.CreateNode(XmlNodeType.Element, "PathFileRiba", "")
                addNode.InnerText = ""
                nodoPadre2.AppendChild(addNode)
                SalvaConfigGeneraleSicuro(myXmlConfig, StrUrlXmlConfig)
            End If

            For Each nodoFiglio2 As XmlNode In nodoPadre2.ChildNodes
                If nodoFiglio2.Name = "PathFileRiba" Then
                    PathFileRiba = Trim(nodoFiglio2.InnerText)
                End If
            Next
        Next

        Return PathFileRiba

    End Function

    ''' <summary>
    ''' Writes the trimmed path into every existing "PathFileRiba" element and saves once per
    ''' section; _PathFileRiba must have created the key first.
    ''' </summary>
    Public Sub _AggiornaPathFileRiba(ByVal strPath As String)

        Dim myXmlConfig As New XmlDocument
        Dim pathXmlConfig = "\ConfigGenerale.xml"
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & pathXmlConfig)

        Dim nodoXml As XmlNode
        nodoXml = myXmlConfig.DocumentElement
        Dim nodoFiglio As XmlNode
        For Each nodoPadre2 As XmlNode In nodoXml.ChildNodes
            For Each nodoFiglio In nodoPadre2.ChildNodes
                If nodoFiglio.Name = "PathFileRiba" Then
                    nodoFiglio.InnerText = Trim(strPath)
                End If
            Next
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & pathXmlConfig)
        Next

    End Sub

End Module
