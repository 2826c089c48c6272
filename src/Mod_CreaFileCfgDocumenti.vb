Imports System.IO
Imports System.Xml

''' <summary>
''' Motore comune dei file di configurazione per tipo di documento (ConfigDDT.xml, ConfigFatture.xml,
''' ConfigNC.xml, ...) nella cartella di configurazione. Ogni file ha la radice Parametri con un
''' elemento di gruppo (ConfigDocumento) e un elemento per parametro, come configVbanco.xml.
''' Ogni lettura ricarica il file, aggiunge il parametro mancante con il suo valore predefinito e
''' salva subito; ogni scrittura imposta il valore (aggiungendolo se manca) e salva.
''' </summary>
Module Mod_CreaFileCfgDocumenti

    ''' <summary>
    ''' Crea la cartella e il file nomeFile (con la barra iniziale, es. "\ConfigDDT.xml") quando
    ''' mancano e restituisce il percorso completo.
    ''' </summary>
    Public Function VerificaEsistenzaFileCfgDoc(ByVal nomeFile As String) As String
        VerificaEsistDirectoryConfigurazione()
        Dim percorso As String = pathCartellaConfig() & nomeFile
        If Not File.Exists(percorso) Then CreaFileXmlConGruppo(percorso, "Parametri", "ConfigDocumento")
        Return percorso
    End Function

    ''' <summary>
    ''' Scrive un file XML nuovo con la sola radice e un elemento di gruppo vuoto, nello stile dei
    ''' file di Configurazione (UTF-8, standalone, indentato di 2); un file esistente viene
    ''' sostituito.
    ''' </summary>
    Public Sub CreaFileXmlConGruppo(ByVal percorso As String, ByVal nomeRadice As String, ByVal nomeGruppo As String)
        Dim writer As New XmlTextWriter(percorso, System.Text.Encoding.UTF8)
        writer.WriteStartDocument(True)
        writer.Formatting = Formatting.Indented
        writer.Indentation = 2
        writer.WriteStartElement(nomeRadice)
        writer.WriteStartElement(nomeGruppo)
        writer.WriteEndElement()
        writer.WriteEndElement()
        writer.WriteEndDocument()
        writer.Close()
    End Sub

    ''' <summary>
    ''' Restituisce il testo del parametro; in ogni gruppo sotto la radice che non lo contiene lo
    ''' aggiunge con valorePredef e salva il file. Con più gruppi vale l'ultimo letto.
    ''' </summary>
    Public Function LeggiParametroCfgDoc(ByVal nomeFile As String, ByVal nomeParametro As String, ByVal valorePredef As String) As String
        Dim percorso As String = VerificaEsistenzaFileCfgDoc(nomeFile)
        Dim docXml As New XmlDocument
        docXml.Load(percorso)

        Dim valore As String = valorePredef
        For Each gruppo As XmlNode In docXml.DocumentElement.ChildNodes
            If VerificaEsistenzaNodo(gruppo, nomeParametro) = False Then
                Dim nuovoNodo As XmlNode = docXml.CreateNode(XmlNodeType.Element, nomeParametro, "")
                nuovoNodo.InnerText = valorePredef
                gruppo.AppendChild(nuovoNodo)
                docXml.Save(percorso)
            End If
            For Each nodo As XmlNode In gruppo.ChildNodes
                If nodo.Name = nomeParametro Then valore = nodo.InnerText
            Next
        Next
        Return valore
    End Function

    ''' <summary>
    ''' Scrive il valore del parametro in ogni gruppo sotto la radice, aggiungendolo dove manca, e
    ''' salva il file una volta.
    ''' </summary>
    Public Sub ScriviParametroCfgDoc(ByVal nomeFile As String, ByVal nomeParametro As String, ByVal valore As String)
        Dim percorso As String = VerificaEsistenzaFileCfgDoc(nomeFile)
        Dim docXml As New XmlDocument
        docXml.Load(percorso)

        For Each gruppo As XmlNode In docXml.DocumentElement.ChildNodes
            Dim trovato As Boolean = False
            For Each nodo As XmlNode In gruppo.ChildNodes
                If nodo.Name = nomeParametro Then
                    nodo.InnerText = valore
                    trovato = True
                End If
            Next
            If Not trovato Then
                Dim nuovoNodo As XmlNode = docXml.CreateNode(XmlNodeType.Element, nomeParametro, "")
                nuovoNodo.InnerText = valore
                gruppo.AppendChild(nuovoNodo)
            End If
        Next
        docXml.Save(percorso)
    End Sub

    ''' <summary>
    ''' Lettura booleana: il testo "True"/"False" del file; un testo non convertibile vale il
    ''' predefinito.
    ''' </summary>
    Public Function LeggiBoolCfgDoc(ByVal nomeFile As String, ByVal nomeParametro As String, ByVal valorePredef As Boolean) As Boolean
        Dim testo As String = LeggiParametroCfgDoc(nomeFile, nomeParametro, CStr(valorePredef))
        Dim valore As Boolean
        If Boolean.TryParse(Trim(testo), valore) Then Return valore
        Return valorePredef
    End Function

    Public Sub ScriviBoolCfgDoc(ByVal nomeFile As String, ByVal nomeParametro As String, ByVal valore As Boolean)
        ScriviParametroCfgDoc(nomeFile, nomeParametro, CStr(valore))
    End Sub

    ''' <summary>
    ''' Visibilità di una colonna della griglia dettagli: le chiavi vis_ partono visibili, come in
    ''' _MostraColonna; le altre chiavi (par_HiddenScadLotto, ...) partono False.
    ''' </summary>
    Public Function LeggiColonnaCfgDoc(ByVal nomeFile As String, ByVal nomeColonna As String) As Boolean
        Return LeggiBoolCfgDoc(nomeFile, nomeColonna, nomeColonna.StartsWith("vis_"))
    End Function

    ''' <summary>
    ''' Prezzi ivati nel documento: un tipo letto per la prima volta mostra i prezzi ivati, come
    ''' _MostraPrezziIvatiInDoc.
    ''' </summary>
    Public Function LeggiPrezziIvatiCfgDoc(ByVal nomeFile As String) As Boolean
        Return LeggiBoolCfgDoc(nomeFile, "visPrezziIvati", True)
    End Function

    Public Sub ScriviPrezziIvatiCfgDoc(ByVal nomeFile As String, ByVal bitMostra As Boolean)
        ScriviBoolCfgDoc(nomeFile, "visPrezziIvati", bitMostra)
    End Sub

End Module
