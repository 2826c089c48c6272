Imports System
Imports System.Data.SqlClient
Imports System.Xml
Imports System.IO
Imports System.Security.Cryptography
Imports System.Windows.Forms


Partial Module Mod_CreaFileConfig

#Region "ECR e Scontrino Elettronico"
    ''' <summary>
    ''' Trim removes leading and trailing spaces, and a Nothing argument becomes an empty string, so
    ''' passing Nothing clears the element rather than leaving it unchanged.
    ''' </summary>
    Public Sub _AggiornaPathECR(ByVal strPathEcr As String)
        Dim xPadreNode, xFiglioNode, xNipoteNode As XmlNode
        ' The document is reloaded from disk before each edit, so the change applies to the file's
        ' current content and not to whatever myXmlConfig held after an earlier call.
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        xPadreNode = myXmlConfig.DocumentElement
        ' Only depth two is searched. A matching element placed directly under the root or nested
        ' deeper is not touched, and if two sections both contain it, both are overwritten with
        ' the same value.
        For Each xFiglioNode In xPadreNode.ChildNodes
            For Each xNipoteNode In xFiglioNode.ChildNodes
                ' The comparison is on XmlNode.Name, so the element must carry exactly this name
                ' to be updated.
                If xNipoteNode.Name = "PercorsoFileECR" Then
                    xNipoteNode.InnerText = Trim(strPathEcr)
                End If
            Next
            'Salvo il file di configurazione
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next
    End Sub
    ''' <summary>
    ''' Uses the same load, match and save sequence as _AggiornaPathECR, applied to the unlock code;
    ''' surrounding spaces are trimmed before storing.
    ''' </summary>
    Public Sub _AggiornaCodSbloccoECR(ByVal strCodSbloccoEcr As String)
        Dim xPadreNode, xFiglioNode, xNipoteNode As XmlNode
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        xPadreNode = myXmlConfig.DocumentElement
        For Each xFiglioNode In xPadreNode.ChildNodes
            For Each xNipoteNode In xFiglioNode.ChildNodes
                If xNipoteNode.Name = "CodiceSbloccoECR" Then
                    xNipoteNode.InnerText = Trim(strCodSbloccoEcr)
                End If
            Next
            'Salvo il file di configurazione
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next
    End Sub
    ''' <summary>
    ''' The port name is stored as trimmed text and is not checked against the serial ports present
    ''' on the machine.
    ''' </summary>
    Public Sub _AggiornaPortaCOM_ECR(ByVal strPortaCOM As String)
        Dim xPadreNode, xFiglioNode, xNipoteNode As XmlNode
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        xPadreNode = myXmlConfig.DocumentElement
        For Each xFiglioNode In xPadreNode.ChildNodes
            For Each xNipoteNode In xFiglioNode.ChildNodes
                If xNipoteNode.Name = "PortaCOM" Then
                    xNipoteNode.InnerText = Trim(strPortaCOM)
                End If
            Next
            'Salvo il file di configurazione
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next
    End Sub
    ''' <summary>
    ''' Stores the model text as given after trimming, with no check against a list of models.
    ''' </summary>
    Public Sub _AggiornaMOdello_ECR(ByVal strMOdelloECR As String)
        Dim xPadreNode, xFiglioNode, xNipoteNode As XmlNode
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        xPadreNode = myXmlConfig.DocumentElement
        For Each xFiglioNode In xPadreNode.ChildNodes
            For Each xNipoteNode In xFiglioNode.ChildNodes
                If xNipoteNode.Name = "ModelloECR" Then
                    xNipoteNode.InnerText = Trim(strMOdelloECR)
                End If
            Next
            'Salvo il file di configurazione
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next
    End Sub
    ''' <summary>
    ''' The PDF folder or file path is stored as text only; nothing here checks that the path
    ''' exists.
    ''' </summary>
    Public Sub _AggiornaPath_PDF(ByVal strPathPDF As String)
        Dim xPadreNode, xFiglioNode, xNipoteNode As XmlNode
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        xPadreNode = myXmlConfig.DocumentElement
        For Each xFiglioNode In xPadreNode.ChildNodes
            For Each xNipoteNode In xFiglioNode.ChildNodes
                If xNipoteNode.Name = "PercorsoFilePDF" Then
                    xNipoteNode.InnerText = Trim(strPathPDF)
                End If
            Next
            'Salvo il file di configurazione
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next
    End Sub
#End Region

#Region "ScadenzaPromemoria"
    ''' <summary>
    ''' Assigning the Boolean to InnerText converts it to the text "True" or "False", the form that
    ''' the string-to-Boolean conversion used by _CaricoScaricoRapidoArtSeriale reads back.
    ''' </summary>
    Public Sub _AggiornaMostraScadenza(ByVal bitMostraScadenza As Boolean)
        Dim xPadreNode, xFiglioNode, xNipoteNode As XmlNode
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        xPadreNode = myXmlConfig.DocumentElement
        For Each xFiglioNode In xPadreNode.ChildNodes
            For Each xNipoteNode In xFiglioNode.ChildNodes
                If xNipoteNode.Name = "AvvisaScadenze" Then
                    xNipoteNode.InnerText = bitMostraScadenza
                End If
            Next
            'Salvo il file di configurazione
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next
    End Sub
    ''' <summary>
    ''' Stores the number of days of warning before a deadline, written as decimal text.
    ''' </summary>
    Public Sub _AggiornaNumGGPreavvScad(ByVal intNumGG As Integer)
        Dim xPadreNode, xFiglioNode, xNipoteNode As XmlNode
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        If intNumGG = Nothing Then
            intNumGG = 0
        End If
        xPadreNode = myXmlConfig.DocumentElement
        For Each xFiglioNode In xPadreNode.ChildNodes
            For Each xNipoteNode In xFiglioNode.ChildNodes
                If xNipoteNode.Name = "NumGGPreavvisoScad" Then
                    ' The Integer is converted to decimal text, so 15 is stored as "15" and a
                    ' negative value such as -3 is stored as "-3"; no range check is applied.
                    xNipoteNode.InnerText = intNumGG
                End If
            Next
            'Salvo il file di configurazione
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next
    End Sub
#End Region

#Region "Gestione Lotti e Scadenza"

#End Region

#Region "Multi-Utente e Postazioni"
    ''' <summary>
    ''' The argument is saved into the element named IDCassaVBanca, so a reader of the workstation
    ''' identifier must look under that name.
    ''' </summary>
    Public Sub _AggiornaIdentificativoCassa(ByVal strIDCassa As String)
        Dim xPadreNode, xFiglioNode, xNipoteNode As XmlNode
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        xPadreNode = myXmlConfig.DocumentElement
        For Each xFiglioNode In xPadreNode.ChildNodes
            For Each xNipoteNode In xFiglioNode.ChildNodes
                If xNipoteNode.Name = "IDCassaVBanca" Then
                    xNipoteNode.InnerText = Trim(strIDCassa)
                End If
            Next
            'Salvo il file di configurazione
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next
    End Sub
    ''' <summary>
    ''' The user identifier is written as its decimal text, for example 4 becomes "4"; whether that
    ''' user exists is not checked.
    ''' </summary>
    Public Sub _AggiornaIDUtentePredef(ByVal intIDUtentePredef As Integer)
        Dim xPadreNode, xFiglioNode, xNipoteNode As XmlNode
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        xPadreNode = myXmlConfig.DocumentElement
        For Each xFiglioNode In xPadreNode.ChildNodes
            For Each xNipoteNode In xFiglioNode.ChildNodes
                If xNipoteNode.Name = "IDUtentePredefinito" Then
                    xNipoteNode.InnerText = intIDUtentePredef
                End If
            Next
            'Salvo il file di configurazione
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next
    End Sub
    ''' <summary>
    ''' Stores as "True" or "False" whether the default user is logged in automatically; the element
    ''' written is LoginPredefinito.
    ''' </summary>
    Public Sub _AggiornaAttivaUtentePredef(ByVal bitAttivaUtentePredefa As Boolean)
        Dim xPadreNode, xFiglioNode, xNipoteNode As XmlNode
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        xPadreNode = myXmlConfig.DocumentElement
        For Each xFiglioNode In xPadreNode.ChildNodes
            For Each xNipoteNode In xFiglioNode.ChildNodes
                If xNipoteNode.Name = "LoginPredefinito" Then
                    xNipoteNode.InnerText = bitAttivaUtentePredefa
                End If
            Next
            'Salvo il file di configurazione
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next
    End Sub
#End Region

#Region "Gestione Magazzino"
    ''' <summary>
    ''' Serve per sapere se Associare un Articolo a un Magazzino
    ''' </summary>
    ''' <param name="strvalore"></param>
    ''' <remarks></remarks>
    Public Sub _Aggiorna_Associazione_Artmagazzino(ByVal strvalore As String)
        ' The option is kept as free text rather than a Boolean, so whatever the caller passes,
        ' trimmed, becomes the stored value.
        Dim xPadreNode, xFiglioNode, xNipoteNode As XmlNode
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        xPadreNode = myXmlConfig.DocumentElement
        For Each xFiglioNode In xPadreNode.ChildNodes
            For Each xNipoteNode In xFiglioNode.ChildNodes
                If xNipoteNode.Name = "Associa_ArtConMagazzino" Then
                    xNipoteNode.InnerText = Trim(strvalore)
                End If
            Next
            'Salvo il file di configurazione
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next
    End Sub
    ''' <summary>
    ''' Same text-valued pattern as _Aggiorna_Associazione_Artmagazzino, applied to the
    ''' assembled-item option.
    ''' </summary>
    Public Sub _Aggiorna_Associazione_ArtAssemblato(ByVal strvalore As String)
        Dim xPadreNode, xFiglioNode, xNipoteNode As XmlNode
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        xPadreNode = myXmlConfig.DocumentElement
        For Each xFiglioNode In xPadreNode.ChildNodes
            For Each xNipoteNode In xFiglioNode.ChildNodes
                If xNipoteNode.Name = "Associa_ArtAssemblato" Then
                    xNipoteNode.InnerText = Trim(strvalore)
                End If
            Next
            'Salvo il file di configurazione
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next
    End Sub
    ''' <summary>
    ''' Same text-valued pattern, applied to the lot and expiry option.
    ''' </summary>
    Public Sub _Aggiorna_Associazione_LottiEScadenza(ByVal strvalore As String)
        Dim xPadreNode, xFiglioNode, xNipoteNode As XmlNode
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        xPadreNode = myXmlConfig.DocumentElement
        For Each xFiglioNode In xPadreNode.ChildNodes
            For Each xNipoteNode In xFiglioNode.ChildNodes
                If xNipoteNode.Name = "Associa_ArtLottiEScadenza" Then
                    xNipoteNode.InnerText = Trim(strvalore)
                End If
            Next
            'Salvo il file di configurazione
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next
    End Sub
    ''' <summary>
    ''' Same text-valued pattern, applied to the serial-number option read together with
    ''' MovRapidoArtSerialeDaBarcode.
    ''' </summary>
    Public Sub _Aggiorna_Associazione_ArtConSeriale(ByVal strvalore As String)
        Dim xPadreNode, xFiglioNode, xNipoteNode As XmlNode
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        xPadreNode = myXmlConfig.DocumentElement
        For Each xFiglioNode In xPadreNode.ChildNodes
            For Each xNipoteNode In xFiglioNode.ChildNodes
                If xNipoteNode.Name = "Associa_ArtConSeriale" Then
                    xNipoteNode.InnerText = Trim(strvalore)
                End If
            Next
            'Salvo il file di configurazione
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next
    End Sub
    ''' <summary>
    ''' Same text-valued pattern, applied to the size and colour option.
    ''' </summary>
    Public Sub _Aggiorna_Associazione_ArtTaglieEColori(ByVal strvalore As String)
        Dim xPadreNode, xFiglioNode, xNipoteNode As XmlNode
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        xPadreNode = myXmlConfig.DocumentElement
        For Each xFiglioNode In xPadreNode.ChildNodes
            For Each xNipoteNode In xFiglioNode.ChildNodes
                If xNipoteNode.Name = "Associa_ArtTaglieEColori" Then
                    xNipoteNode.InnerText = Trim(strvalore)
                End If
            Next
            'Salvo il file di configurazione
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next
    End Sub
    ''' <summary>
    ''' The e-invoice path is stored trimmed under PathFileFattPA; nothing checks that it exists.
    ''' </summary>
    Public Sub _AggiornaPathFilaFattPA(ByVal strPathFileFattPA As String)
        Dim xPadreNode, xFiglioNode, xNipoteNode As XmlNode
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        xPadreNode = myXmlConfig.DocumentElement
        For Each xFiglioNode In xPadreNode.ChildNodes
            For Each xNipoteNode In xFiglioNode.ChildNodes
                If xNipoteNode.Name = "PathFileFattPA" Then
                    xNipoteNode.InnerText = Trim(strPathFileFattPA)
                End If
            Next
            'Salvo il file di configurazione
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next
    End Sub
    ''' <summary>
    ''' Stores the footer logo path as text; the image is not opened or validated here.
    ''' </summary>
    Public Sub _AggiornaPathLogoPiePagina(ByVal strPathFile As String)
        Dim xPadreNode, xFiglioNode, xNipoteNode As XmlNode
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        xPadreNode = myXmlConfig.DocumentElement
        For Each xFiglioNode In xPadreNode.ChildNodes
            For Each xNipoteNode In xFiglioNode.ChildNodes
                If xNipoteNode.Name = "PathLogoPiePagina" Then
                    xNipoteNode.InnerText = Trim(strPathFile)
                End If
            Next
            'Salvo il file di configurazione
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next
    End Sub
    ''' <summary>
    ''' Reads the barcode quick-movement option for serial items and creates it with the value True
    ''' in any section where it is missing, so it can also write the file.
    ''' </summary>
    Public Function _CaricoScaricoRapidoArtSeriale() As Boolean
        Dim bresult As Boolean
        Dim XmlNodeConfigGeneraleCopia As XmlNode

        'Prima verifico se esiste il file di config stampe, nel caso lo creo
        Call VerificaEsistenzaFileConfigStampe()

        Dim xPadreNode, xFiglioNode, xNipoteNode As XmlNode
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        xPadreNode = myXmlConfig.DocumentElement
        ' Each section is handled separately: a section lacking the element gets its own copy, so
        ' a file with two such sections gains two elements.
        For Each xFiglioNode In xPadreNode.ChildNodes
            'Aggiungo un nodo al documento
            If Not VerificaEsistenzaNodo(xFiglioNode, "MovRapidoArtSerialeDaBarcode") Then
                ' Holds the same path used for loading, so the default is saved back into the file
                ' it was read from.
                Dim NomeFigliNode As String = pathCartellaConfig() & ConfigXmlFile
                XmlNodeConfigGeneraleCopia = myXmlConfig.CreateNode(XmlNodeType.Element, "MovRapidoArtSerialeDaBarcode", "")
                ' A newly created option starts enabled, so a first call on an older file returns
                ' True.
                XmlNodeConfigGeneraleCopia.InnerText = "True"
                xFiglioNode.AppendChild(XmlNodeConfigGeneraleCopia)
                'Salvo il nodo nel documento xml
                SalvaConfigGeneraleSicuro(myXmlConfig, NomeFigliNode)
            End If

            ' This loop runs after the append, so a node just created is found and read in the
            ' same pass.
            For Each xNipoteNode In xFiglioNode.ChildNodes
                If xNipoteNode.Name = "MovRapidoArtSerialeDaBarcode" Then
                    ' The text is converted implicitly to Boolean: "True" and "False" convert in
                    ' any letter case, while other text such as an empty element throws
                    ' InvalidCastException. With several sections, the last matching element read
                    ' decides the result.
                    bresult = xNipoteNode.InnerText
                End If
            Next
        Next

        'Restituisco il risultato
        Return bresult
    End Function
    ''' <summary>
    ''' Only an existing element is updated. In this module only _CaricoScaricoRapidoArtSeriale
    ''' creates it, so calling that reader first guarantees the value is written.
    ''' </summary>
    Public Sub _Agg_CaricoScaricoRapidoArtSeriale(ByVal bitvalore As Boolean)
        Dim xPadreNode, xFiglioNode, xNipoteNode As XmlNode
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        xPadreNode = myXmlConfig.DocumentElement
        For Each xFiglioNode In xPadreNode.ChildNodes
            For Each xNipoteNode In xFiglioNode.ChildNodes
                If xNipoteNode.Name = "MovRapidoArtSerialeDaBarcode" Then
                    ' The Boolean is stored as "True" or "False", which the reader converts back
                    ' without error.
                    xNipoteNode.InnerText = bitvalore
                End If
            Next
            'Salvo il file di configurazione
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next
    End Sub
#End Region

#Region "Sfondo Pulsante"
    ''' <summary>
    ''' Aggiorna il Colore di Sfondo del pulsante nel Pannello di FattelPA
    ''' </summary>
    ''' <param name="strvalore"></param>
    ''' <remarks></remarks>
    Public Sub _Agg_BackColorPulsantePannello(ByVal strvalore As String)
        ' The colour is stored as whatever text the caller passes, trimmed; its format is not
        ' validated here.
        Dim xPadreNode, xFiglioNode, xNipoteNode As XmlNode
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        xPadreNode = myXmlConfig.DocumentElement
        For Each xFiglioNode In xPadreNode.ChildNodes
            For Each xNipoteNode In xFiglioNode.ChildNodes
                If xNipoteNode.Name = "BackColorPulsantePannello" Then
                    xNipoteNode.InnerText = Trim(strvalore)
                End If
            Next
            'Salvo il file di configurazione
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next
    End Sub
    ''' <summary>
    ''' Stores the panel button background image reference as trimmed text; the image is not checked
    ''' here.
    ''' </summary>
    Public Sub _Agg_ImmagineSfondoPulsantePannello(ByVal strvalore As String)
        Dim xPadreNode, xFiglioNode, xNipoteNode As XmlNode
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        xPadreNode = myXmlConfig.DocumentElement
        For Each xFiglioNode In xPadreNode.ChildNodes
            For Each xNipoteNode In xFiglioNode.ChildNodes
                If xNipoteNode.Name = "SfondoPulsantePannello" Then
                    xNipoteNode.InnerText = Trim(strvalore)
                End If
            Next
            'Salvo il file di configurazione
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next
    End Sub


    ''' <summary>
    ''' The font size is stored as text without a numeric check, so " 12 " is saved as "12" and
    ''' "abc" is saved unchanged.
    ''' </summary>
    Public Sub _Agg_DimFontPulsantePannello(ByVal strvalore As String)
        Dim xPadreNode, xFiglioNode, xNipoteNode As XmlNode
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        xPadreNode = myXmlConfig.DocumentElement
        For Each xFiglioNode In xPadreNode.ChildNodes
            For Each xNipoteNode In xFiglioNode.ChildNodes
                If xNipoteNode.Name = "DimFontPulsantePannello" Then
                    xNipoteNode.InnerText = Trim(strvalore)
                End If
            Next
            'Salvo il file di configurazione
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next
    End Sub
    ''' <summary>
    ''' Stores the font name as trimmed text; whether that font is installed is not checked here.
    ''' </summary>
    Public Sub _Agg_NomeFontPulsantePannello(ByVal strvalore As String)
        Dim xPadreNode, xFiglioNode, xNipoteNode As XmlNode
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        xPadreNode = myXmlConfig.DocumentElement
        For Each xFiglioNode In xPadreNode.ChildNodes
            For Each xNipoteNode In xFiglioNode.ChildNodes
                If xNipoteNode.Name = "NomeFontPulsantePannello" Then
                    xNipoteNode.InnerText = Trim(strvalore)
                End If
            Next
            'Salvo il file di configurazione
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next
    End Sub


#End Region

End Module
