Imports System.IO
Imports System.Xml

''' <summary>
''' File dei pulsanti preferiti del pannello principale: Configurazione\FileBtnPan.xml, con radice
''' PulsantiPannello, gruppo ElencoPulsanti e un elemento per pulsante, nominato come il pulsante
''' o la voce di menu che apre, con la posizione "x,y" come testo (es. &lt;btnDDT&gt;120,45&lt;/btnDDT&gt;).
''' CreaPulsantiPannello lo legge, DeleteNodeXM_PulsantiPannelloL ne toglie le voci.
''' </summary>
Module MMod_CreaFileBtnPan

    Private Const NomeFileBtnPan As String = "\FileBtnPan.xml"

    Private Function PercorsoFileBtnPan() As String
        Return My.Application.Info.DirectoryPath & "\Configurazione" & NomeFileBtnPan
    End Function

    ''' <summary>
    ''' Crea la cartella Configurazione e un FileBtnPan.xml senza pulsanti quando mancano; un file
    ''' esistente non viene toccato.
    ''' </summary>
    Public Sub VerificaEsistenzaFileBtnPan()
        Dim cartella As String = My.Application.Info.DirectoryPath & "\Configurazione"
        If Not Directory.Exists(cartella) Then Directory.CreateDirectory(cartella)

        If Not File.Exists(PercorsoFileBtnPan()) Then
            CreaFileXmlConGruppo(PercorsoFileBtnPan(), "PulsantiPannello", "ElencoPulsanti")
        End If
    End Sub

    ''' <summary>
    ''' Posizione salvata "x,y" del pulsante; stringa vuota se il pulsante non è nel file.
    ''' </summary>
    Public Function _VisStatoCampoTestoBtn(ByVal strNomeBtn As String) As String
        VerificaEsistenzaFileBtnPan()
        Dim docXml As New XmlDocument
        docXml.Load(PercorsoFileBtnPan())
        Dim valore As String = ""
        For Each gruppo As XmlNode In docXml.DocumentElement.ChildNodes
            For Each nodo As XmlNode In gruppo.ChildNodes
                If nodo.Name = strNomeBtn Then valore = Trim(nodo.InnerText)
            Next
        Next
        Return valore
    End Function

    ''' <summary>
    ''' Salva la posizione "x,y" del pulsante: aggiorna la voce esistente o la aggiunge in
    ''' ElencoPulsanti (così un pulsante scelto in SelezionTipoBtnPan compare nel pannello).
    ''' </summary>
    Public Sub _Agg_StatoCampoTestoBtn(ByVal strNomeBtn As String, ByVal strPosizione As String)
        VerificaEsistenzaFileBtnPan()
        Dim docXml As New XmlDocument
        docXml.Load(PercorsoFileBtnPan())

        Dim trovato As Boolean = False
        For Each gruppo As XmlNode In docXml.DocumentElement.ChildNodes
            For Each nodo As XmlNode In gruppo.ChildNodes
                If nodo.Name = strNomeBtn Then
                    nodo.InnerText = strPosizione
                    trovato = True
                End If
            Next
        Next

        If Not trovato Then
            Dim elenco As XmlNode = docXml.SelectSingleNode("/PulsantiPannello/ElencoPulsanti")
            If elenco Is Nothing Then
                elenco = docXml.CreateElement("ElencoPulsanti")
                docXml.DocumentElement.AppendChild(elenco)
            End If
            Dim nuovo As XmlNode = docXml.CreateElement(strNomeBtn)
            nuovo.InnerText = strPosizione
            elenco.AppendChild(nuovo)
        End If

        docXml.Save(PercorsoFileBtnPan())
    End Sub

End Module
