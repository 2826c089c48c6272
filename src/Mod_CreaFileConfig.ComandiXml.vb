Imports System.Management
Imports System.IO
Imports System.Xml
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports System.Data.SqlClient

Partial Module Mod_CreaFileConfig

#Region " Variabili del file di configurazione programma EVRALIX "

#End Region

#Region " Comandi XML "

    ''' <summary>
    ''' Returns the named counter. In every direct child of the root that lacks it, the counter is
    ''' first created with value 0. If several children hold the name, the last one read wins:
    ''' values 3 then 7 return 7. With no children under the root the result stays 0.
    ''' </summary>
    Public Function _IndicePredefinito(ByVal strNomeIndice As String) As Integer

        Dim intNumIndice As Integer

        ' Runs before loading, so the file exists when it is read.
        Call VerificaEsistenzaFileConfig()

        'Carica le configurazioni se esistono
        Call CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        Dim myNode As XmlNode = myXmlConfig.DocumentElement
        ' The child collection is taken from the root once, before the loop reuses myNode as its
        ' variable, so the loop walks the root's direct children.
        For Each myNode In myNode.ChildNodes()
            If VerificaEsistenzaNodo(myNode, strNomeIndice) = False Then
                Dim strPathFileConfig As String = pathCartellaConfig() & ConfigXmlFile
                Dim xmlnodeSettings As XmlNode = myXmlConfig.CreateNode(Xml.XmlNodeType.Element, strNomeIndice, "")
                ' The Integer is converted to the text "0".
                xmlnodeSettings.InnerText = 0
                myNode.AppendChild(xmlnodeSettings)
                ' The file is written right after each added element, before the value is read
                ' back in the inner loop.
                Call SalvaConfigGeneraleSicuro(myXmlConfig, strPathFileConfig)
            End If
            ' **************************************************************************
            ' Carica gli indici dei vari files xml
            ' **************************************************************************
            For Each xmlnodeIndice As XmlNode In myNode.ChildNodes()
                If xmlnodeIndice.Name = strNomeIndice Then
                    ' The text is converted implicitly to Integer, so non-numeric text makes this
                    ' throw.
                    intNumIndice = xmlnodeIndice.InnerText
                End If
            Next
        Next
        Return intNumIndice

    End Function

    ''' <summary>
    ''' Sets every element with this name found one level below the root's children. Unlike the
    ''' reader, it does not create a missing element, so a name that was never read first is left
    ''' unchanged.
    ''' </summary>
    Public Function _AggIndicePredefinito(ByVal strNomeIndice As String, ByVal intNuovoIndice As Integer)

        ' Aggiorna il file di configurazione
        Call CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        Dim myNode As XmlNode = myXmlConfig.DocumentElement

        ' The file is saved once for each child of the root, even when nothing in that child
        ' changed.
        For Each myNode In myNode.ChildNodes()
            ' Aggiorna le configurazioni
            For Each xmlnodeUI As XmlNode In myNode.ChildNodes()
                If xmlnodeUI.Name = strNomeIndice Then
                    xmlnodeUI.InnerText = intNuovoIndice
                End If
            Next
            ' Salva la configurazione
            Call SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next

    End Function

    ''' <summary>
    ''' Same pattern as _IndicePredefinito for the fixed name NumPulsantiInVB, but a missing entry
    ''' defaults to 53 and the read uses Convert.ToInt32.
    ''' </summary>
    Public Function _NumPulsantiInVB() As Integer

        Dim borgo As Integer

        Call VerificaEsistenzaFileConfig()

        'Carica le configurazioni se esistono
        Call CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        Dim myNode As XmlNode = myXmlConfig.DocumentElement
        For Each myNode In myNode.ChildNodes()
            If VerificaEsistenzaNodo(myNode, "NumPulsantiInVB") = False Then
                Dim strPathFileConfig As String = pathCartellaConfig() & ConfigXmlFile
                Dim xmlnodeSettings As XmlNode = myXmlConfig.CreateNode(Xml.XmlNodeType.Element, "NumPulsantiInVB", "")
                xmlnodeSettings.InnerText = 53
                myNode.AppendChild(xmlnodeSettings)
                Call SalvaConfigGeneraleSicuro(myXmlConfig, strPathFileConfig)
            End If
            ' **************************************************************************
            ' Carica gli indici dei vari files xml
            ' **************************************************************************
            For Each xmlnodeIndice As XmlNode In myNode.ChildNodes()
                If xmlnodeIndice.Name = "NumPulsantiInVB" Then
                    borgo = Convert.ToInt32(xmlnodeIndice.InnerText)
                End If
            Next
        Next
        Return borgo

    End Function

    ''' <summary>
    ''' Mirror of _AggIndicePredefinito for NumPulsantiInVB. The element must already exist, which a
    ''' prior call to _NumPulsantiInVB ensures.
    ''' </summary>
    Public Function _AggNumPulsantiInVB(ByVal num As Integer)

        ' Aggiorna il file di configurazione
        Call CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        Dim myNode As XmlNode = myXmlConfig.DocumentElement

        For Each myNode In myNode.ChildNodes()
            ' Aggiorna le configurazioni
            For Each xmlnodeUI As XmlNode In myNode.ChildNodes()
                If xmlnodeUI.Name = "NumPulsantiInVB" Then
                    xmlnodeUI.InnerText = num
                End If
            Next
            ' Salva la configurazione
            Call SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next

    End Function

    ''' <summary>
    ''' Cambia il nome del database mantenendo intatto il resto del connect string
    ''' </summary>
    Public Function _connectStringAMDatabase() As String
        Dim amdbPath As String
        amdbPath = "AMDatabase"

        ' The base string is fetched from GetConnectionString on every call, so the result follows
        ' whatever it returns at that moment.
        Return DB_connessione.ChangeDatabaseInConnectionString(DB_connessione.GetConnectionString(), amdbPath)
    End Function

#End Region

End Module
