Imports System.Xml

Partial Module Mod_CreaFileConfig


    ''' <summary>
    ''' Reads the PrzAcqScontato flag. Each direct child of the root element is treated as a
    ''' section: if a section lacks the element, it is added with "True" and saved. The value is
    ''' then read from that section's children.
    ''' </summary>
    Public Function _MostraPrzAcqScontatoInEA() As Boolean
        ' Every getter calls this before loading; the setters skip it and go straight to the load.
        VerificaEsistenzaFileConfig()
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        Dim bitMostra As Boolean
        ' With no child elements under the root, the loop body never runs, nothing is written, and
        ' the function returns False, the Boolean default.
        For Each myChildNodes As XmlNode In myXmlConfig.DocumentElement.ChildNodes
            ' The check is per section, so a root with several sections gets the default added to
            ' each section that lacks it.
            If VerificaEsistenzaNodo(myChildNodes, "PrzAcqScontato") = False Then
                Dim pathFileConfig = pathCartellaConfig() & ConfigXmlFile
                Dim UserJoinPageElement As XmlNode
                UserJoinPageElement = myXmlConfig.CreateNode(XmlNodeType.Element, "PrzAcqScontato", "")
                UserJoinPageElement.InnerText = "True"
                myChildNodes.AppendChild(UserJoinPageElement)
                ' The save happens inside the loop, immediately after each addition, so one call
                ' can write the file once per section that was missing the element.
                SalvaConfigGeneraleSicuro(myXmlConfig, pathFileConfig)
            End If
            For Each myChild0 As XmlNode In myChildNodes.ChildNodes
                ' InnerText is converted implicitly from String to Boolean: "True" or "False"
                ' convert, while text that cannot be converted throws. Later matches overwrite
                ' earlier ones. For example, if section A holds False and section B lacks the
                ' element, B gets "True" appended and the call returns True.
                If myChild0.Name = "PrzAcqScontato" Then bitMostra = myChild0.InnerText
            Next
        Next
        Return bitMostra
    End Function
    ''' <summary>
    ''' Writes the flag only into existing PrzAcqScontato elements. It never creates one, so calling
    ''' the matching getter first ensures there is an element to update.
    ''' </summary>
    Public Sub _Agg_MostraPrzAcqScontatoInEA(bitIMposta As Boolean)
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        For Each myChild As XmlNode In myXmlConfig.DocumentElement.ChildNodes
            For Each myChild0 As XmlNode In myChild.ChildNodes
                If myChild0.Name = "PrzAcqScontato" Then
                    ' The Boolean is converted implicitly to the text "True" or "False", which the
                    ' getter's conversion reads back.
                    myChild0.InnerText = bitIMposta
                End If
            Next
            ' The save sits inside the outer loop, so it runs once per root child, even for
            ' children with no matching element, and never when the root is empty.
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next
    End Sub

    ''' <summary>
    ''' Same read-with-default pattern for CostoMedio: a missing element is added as "True" and
    ''' saved, and the last matching value across all sections is returned, or False when the root
    ''' has no children.
    ''' </summary>
    Public Function _MostraCostoMedioInEA() As Boolean
        VerificaEsistenzaFileConfig()
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        Dim bitMostra As Boolean
        For Each myChildNodes As XmlNode In myXmlConfig.DocumentElement.ChildNodes
            If VerificaEsistenzaNodo(myChildNodes, "CostoMedio") = False Then
                Dim pathFileConfig = pathCartellaConfig() & ConfigXmlFile
                Dim UserJoinPageElement As XmlNode
                ' The element is created without a namespace, matching the Name comparison used in
                ' the read loop below.
                UserJoinPageElement = myXmlConfig.CreateNode(XmlNodeType.Element, "CostoMedio", "")
                UserJoinPageElement.InnerText = "True"
                myChildNodes.AppendChild(UserJoinPageElement)
                SalvaConfigGeneraleSicuro(myXmlConfig, pathFileConfig)
            End If
            For Each myChild0 As XmlNode In myChildNodes.ChildNodes
                ' If CostoMedio holds text that does not convert to Boolean, the implicit
                ' conversion throws.
                If myChild0.Name = "CostoMedio" Then bitMostra = myChild0.InnerText
            Next
        Next
        Return bitMostra
    End Function
    ''' <summary>
    ''' Updates existing CostoMedio elements only; if none exists in any section, the file is still
    ''' saved, unchanged.
    ''' </summary>
    Public Sub _Agg_MostraCostoMedioInEA(bitIMposta As Boolean)
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        For Each myChild As XmlNode In myXmlConfig.DocumentElement.ChildNodes
            For Each myChild0 As XmlNode In myChild.ChildNodes
                If myChild0.Name = "CostoMedio" Then
                    myChild0.InnerText = bitIMposta
                End If
            Next
            ' One save per root child, performed after that child's elements are updated.
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next
    End Sub

    ''' <summary>
    ''' Reads QtàDisponibile. A missing element gets the default "True", and the returned value is
    ''' the last one found in document order.
    ''' </summary>
    Public Function _MostraQtàDisponibileInEA() As Boolean
        VerificaEsistenzaFileConfig()
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        Dim bitMostra As Boolean
        For Each myChildNodes As XmlNode In myXmlConfig.DocumentElement.ChildNodes
            If VerificaEsistenzaNodo(myChildNodes, "QtàDisponibile") = False Then
                Dim pathFileConfig = pathCartellaConfig() & ConfigXmlFile
                Dim UserJoinPageElement As XmlNode
                ' The element name contains an accented character; the exact same string must be
                ' used in the comparisons below and in the setter, or the value is not found.
                UserJoinPageElement = myXmlConfig.CreateNode(XmlNodeType.Element, "QtàDisponibile", "")
                UserJoinPageElement.InnerText = "True"
                myChildNodes.AppendChild(UserJoinPageElement)
                SalvaConfigGeneraleSicuro(myXmlConfig, pathFileConfig)
            End If
            For Each myChild0 As XmlNode In myChildNodes.ChildNodes
                ' The name check is an exact, case-sensitive string comparison against the node
                ' name.
                If myChild0.Name = "QtàDisponibile" Then bitMostra = myChild0.InnerText
            Next
        Next
        Return bitMostra
    End Function
    ''' <summary>
    ''' Requires the QtàDisponibile element to exist already, which the getter guarantees after its
    ''' first call.
    ''' </summary>
    Public Sub _Agg_MostraQtàDisponibileInEA(bitIMposta As Boolean)
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        For Each myChild As XmlNode In myXmlConfig.DocumentElement.ChildNodes
            For Each myChild0 As XmlNode In myChild.ChildNodes
                If myChild0.Name = "QtàDisponibile" Then
                    myChild0.InnerText = bitIMposta
                End If
            Next
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next
    End Sub

    ''' <summary>
    ''' Reads QtàMinima with the same default "True" and the same last-match rule across sections.
    ''' </summary>
    Public Function _MostraQtàMinimaInEA() As Boolean
        VerificaEsistenzaFileConfig()
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        Dim bitMostra As Boolean
        For Each myChildNodes As XmlNode In myXmlConfig.DocumentElement.ChildNodes
            If VerificaEsistenzaNodo(myChildNodes, "QtàMinima") = False Then
                Dim pathFileConfig = pathCartellaConfig() & ConfigXmlFile
                Dim UserJoinPageElement As XmlNode
                UserJoinPageElement = myXmlConfig.CreateNode(XmlNodeType.Element, "QtàMinima", "")
                UserJoinPageElement.InnerText = "True"
                myChildNodes.AppendChild(UserJoinPageElement)
                SalvaConfigGeneraleSicuro(myXmlConfig, pathFileConfig)
            End If
            For Each myChild0 As XmlNode In myChildNodes.ChildNodes
                ' If no section ends up holding QtàMinima, the result stays False.
                If myChild0.Name = "QtàMinima" Then bitMostra = myChild0.InnerText
            Next
        Next
        Return bitMostra
    End Function
    ''' <summary>
    ''' Sets QtàMinima in every section where the element exists, then saves after each section.
    ''' </summary>
    Public Sub _Agg_MostraQtàMinimaInEA(bitIMposta As Boolean)
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        For Each myChild As XmlNode In myXmlConfig.DocumentElement.ChildNodes
            For Each myChild0 As XmlNode In myChild.ChildNodes
                If myChild0.Name = "QtàMinima" Then
                    myChild0.InnerText = bitIMposta
                End If
            Next
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next
    End Sub

    ''' <summary>
    ''' Reads UltimoFornitore, adding it as "True" to any section that lacks it before reading.
    ''' </summary>
    Public Function _MostraUltimoFornitoreInEA() As Boolean
        VerificaEsistenzaFileConfig()
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        Dim bitMostra As Boolean
        For Each myChildNodes As XmlNode In myXmlConfig.DocumentElement.ChildNodes
            If VerificaEsistenzaNodo(myChildNodes, "UltimoFornitore") = False Then
                Dim pathFileConfig = pathCartellaConfig() & ConfigXmlFile
                Dim UserJoinPageElement As XmlNode
                UserJoinPageElement = myXmlConfig.CreateNode(XmlNodeType.Element, "UltimoFornitore", "")
                UserJoinPageElement.InnerText = "True"
                myChildNodes.AppendChild(UserJoinPageElement)
                SalvaConfigGeneraleSicuro(myXmlConfig, pathFileConfig)
            End If
            For Each myChild0 As XmlNode In myChildNodes.ChildNodes
                ' Because a missing element was just appended as "True", every section read here
                ' contains the element.
                If myChild0.Name = "UltimoFornitore" Then bitMostra = myChild0.InnerText
            Next
        Next
        Return bitMostra
    End Function
    ''' <summary>
    ''' The value written is the same in every section, so later reads return it no matter which
    ''' section wins.
    ''' </summary>
    Public Sub _Agg_MostraUltimoFornitoreInEA(bitIMposta As Boolean)
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        For Each myChild As XmlNode In myXmlConfig.DocumentElement.ChildNodes
            For Each myChild0 As XmlNode In myChild.ChildNodes
                If myChild0.Name = "UltimoFornitore" Then
                    myChild0.InnerText = bitIMposta
                End If
            Next
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next
    End Sub


    ''' <summary>
    ''' Reads AbilitaGestLottiSeriali, whose default is also "True" when the element is absent.
    ''' </summary>
    Public Function _GestLottiSeriali() As Boolean
        VerificaEsistenzaFileConfig()
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        Dim bitMostra As Boolean
        For Each myChildNodes As XmlNode In myXmlConfig.DocumentElement.ChildNodes
            If VerificaEsistenzaNodo(myChildNodes, "AbilitaGestLottiSeriali") = False Then
                Dim pathFileConfig = pathCartellaConfig() & ConfigXmlFile
                Dim UserJoinPageElement As XmlNode
                UserJoinPageElement = myXmlConfig.CreateNode(XmlNodeType.Element, "AbilitaGestLottiSeriali", "")
                UserJoinPageElement.InnerText = "True"
                myChildNodes.AppendChild(UserJoinPageElement)
                SalvaConfigGeneraleSicuro(myXmlConfig, pathFileConfig)
            End If
            For Each myChild0 As XmlNode In myChildNodes.ChildNodes
                ' Text that does not convert to Boolean makes this line throw rather than fall
                ' back to the default.
                If myChild0.Name = "AbilitaGestLottiSeriali" Then bitMostra = myChild0.InnerText
            Next
        Next
        Return bitMostra
    End Function
    ''' <summary>
    ''' Writes the lot and serial flag to each existing element; sections that lack the element are
    ''' left unchanged.
    ''' </summary>
    Public Sub _Agg_GestLottiSeriali(bitIMposta As Boolean)
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        For Each myChild As XmlNode In myXmlConfig.DocumentElement.ChildNodes
            For Each myChild0 As XmlNode In myChild.ChildNodes
                If myChild0.Name = "AbilitaGestLottiSeriali" Then
                    myChild0.InnerText = bitIMposta
                End If
            Next
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next
    End Sub

    ''' <summary>
    ''' Returns the currency symbol as text. A missing element is added as "€", and the value read
    ''' is trimmed.
    ''' </summary>
    Public Function _TipoValuta() As String
        VerificaEsistenzaFileConfig()
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        ' Stays Nothing when the root has no child elements, and the function then returns
        ' Nothing.
        Dim strTipoValuta As String
        For Each myChildNodes As XmlNode In myXmlConfig.DocumentElement.ChildNodes
            If VerificaEsistenzaNodo(myChildNodes, "TipoValuta") = False Then
                Dim pathFileConfig = pathCartellaConfig() & ConfigXmlFile
                Dim UserJoinPageElement As XmlNode
                UserJoinPageElement = myXmlConfig.CreateNode(XmlNodeType.Element, "TipoValuta", "")
                UserJoinPageElement.InnerText = "€"
                myChildNodes.AppendChild(UserJoinPageElement)
                SalvaConfigGeneraleSicuro(myXmlConfig, pathFileConfig)
            End If
            For Each myChild0 As XmlNode In myChildNodes.ChildNodes
                ' Trim strips surrounding whitespace, so a stored value of " € " is returned as
                ' "€".
                If myChild0.Name = "TipoValuta" Then strTipoValuta = Trim(myChild0.InnerText)
            Next
        Next
        Return strTipoValuta
    End Function
    ''' <summary>
    ''' Trims the input before storing it. Like the other setters, it only updates elements that
    ''' already exist.
    ''' </summary>
    Public Sub _AggTipoValuta(strTipoValuta As String)
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        For Each myChild As XmlNode In myXmlConfig.DocumentElement.ChildNodes
            For Each myChild0 As XmlNode In myChild.ChildNodes
                If myChild0.Name = "TipoValuta" Then
                    myChild0.InnerText = Trim(strTipoValuta)
                End If
            Next
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next
    End Sub

    ''' <summary>
    ''' Returns the logo file name stored in nomeFileLogo. A missing element is created with empty
    ''' text, and the value read is trimmed.
    ''' </summary>
    Public Function _nomeFileLogo() As String
        VerificaEsistenzaFileConfig()
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        Dim nomeLogo As String
        For Each myChildNodes As XmlNode In myXmlConfig.DocumentElement.ChildNodes
            If VerificaEsistenzaNodo(myChildNodes, "nomeFileLogo") = False Then
                Dim pathFileConfig = pathCartellaConfig() & ConfigXmlFile
                Dim UserJoinPageElement As XmlNode
                UserJoinPageElement = myXmlConfig.CreateNode(XmlNodeType.Element, "nomeFileLogo", "")
                UserJoinPageElement.InnerText = ""
                myChildNodes.AppendChild(UserJoinPageElement)
                SalvaConfigGeneraleSicuro(myXmlConfig, pathFileConfig)
            End If
            For Each myChild0 As XmlNode In myChildNodes.ChildNodes
                ' If several sections hold the element, the last one in document order decides the
                ' result.
                If myChild0.Name = "nomeFileLogo" Then nomeLogo = Trim(myChild0.InnerText)
            Next
        Next
        ' Returns Nothing when the root element has no children.
        Return nomeLogo
    End Function
    ''' <summary>
    ''' Stores the trimmed name in every existing nomeFileLogo element and saves after each root
    ''' child.
    ''' </summary>
    Public Sub _AggnomeFileLogo(nomeFileLogo As String)
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        For Each myChild As XmlNode In myXmlConfig.DocumentElement.ChildNodes
            For Each myChild0 As XmlNode In myChild.ChildNodes
                If myChild0.Name = "nomeFileLogo" Then
                    myChild0.InnerText = Trim(nomeFileLogo)
                End If
            Next
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next
    End Sub

    ''' <summary>
    ''' Reads tipologiaPathLogo, adding it with the text "NoCopia" when absent and trimming the
    ''' value read.
    ''' </summary>
    Public Function _tipologiaPathLogo() As String
        VerificaEsistenzaFileConfig()
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        Dim tipologiaLogo As String
        For Each myChildNodes As XmlNode In myXmlConfig.DocumentElement.ChildNodes
            If VerificaEsistenzaNodo(myChildNodes, "tipologiaPathLogo") = False Then
                Dim pathFileConfig = pathCartellaConfig() & ConfigXmlFile
                Dim UserJoinPageElement As XmlNode
                UserJoinPageElement = myXmlConfig.CreateNode(XmlNodeType.Element, "tipologiaPathLogo", "")
                UserJoinPageElement.InnerText = "NoCopia"
                myChildNodes.AppendChild(UserJoinPageElement)
                SalvaConfigGeneraleSicuro(myXmlConfig, pathFileConfig)
            End If
            For Each myChild0 As XmlNode In myChildNodes.ChildNodes
                ' The comparison is exact, so a stored value with different letter case is
                ' returned as it stands.
                If myChild0.Name = "tipologiaPathLogo" Then tipologiaLogo = Trim(myChild0.InnerText)
            Next
        Next
        Return tipologiaLogo
    End Function
    ''' <summary>
    ''' Stores the trimmed text as given; no check limits it to the values the getter's default
    ''' uses.
    ''' </summary>
    Public Sub _AggtipologiaPathLogo(tipologiaPathLogo As String)
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        For Each myChild As XmlNode In myXmlConfig.DocumentElement.ChildNodes
            For Each myChild0 As XmlNode In myChild.ChildNodes
                If myChild0.Name = "tipologiaPathLogo" Then
                    myChild0.InnerText = Trim(tipologiaPathLogo)
                End If
            Next
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next
    End Sub

    ''' <summary>
    ''' Reads tipologiaPathArticoli, with the same "NoCopia" default and trimming as the logo
    ''' setting.
    ''' </summary>
    Public Function _tipologiaPathArticoli() As String
        VerificaEsistenzaFileConfig()
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        Dim tipologiatipologiaPathArticoli As String
        For Each myChildNodes As XmlNode In myXmlConfig.DocumentElement.ChildNodes
            If VerificaEsistenzaNodo(myChildNodes, "tipologiaPathArticoli") = False Then
                Dim pathFileConfig = pathCartellaConfig() & ConfigXmlFile
                Dim UserJoinPageElement As XmlNode
                UserJoinPageElement = myXmlConfig.CreateNode(XmlNodeType.Element, "tipologiaPathArticoli", "")
                UserJoinPageElement.InnerText = "NoCopia"
                myChildNodes.AppendChild(UserJoinPageElement)
                SalvaConfigGeneraleSicuro(myXmlConfig, pathFileConfig)
            End If
            For Each myChild0 As XmlNode In myChildNodes.ChildNodes
                ' Every section holds this element after the block above, so with one or more
                ' sections the result is never Nothing.
                If myChild0.Name = "tipologiaPathArticoli" Then tipologiatipologiaPathArticoli = Trim(myChild0.InnerText)
            Next
        Next
        Return tipologiatipologiaPathArticoli
    End Function
    ''' <summary>
    ''' Updates tipologiaPathArticoli in place across all sections without creating it when absent.
    ''' </summary>
    Public Sub _AggtipologiaPathArticoli(tipologiaPathArticoli As String)
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        For Each myChild As XmlNode In myXmlConfig.DocumentElement.ChildNodes
            For Each myChild0 As XmlNode In myChild.ChildNodes
                If myChild0.Name = "tipologiaPathArticoli" Then
                    myChild0.InnerText = Trim(tipologiaPathArticoli)
                End If
            Next
            ' Saves once per root child, so with three sections the file is written three times
            ' per call.
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next
    End Sub


End Module
