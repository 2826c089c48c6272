Imports System.IO
Imports System.Xml
''' <summary>
''' Every public getter in this module follows one pattern: make sure the file exists, reload it
''' into the shared document, and visit each child of the root element. If the existence check
''' reports the requested element absent, the getter appends it with a default and saves at once,
''' then reads its text. Setters reload the file, overwrite the text of every element with the given
''' name under each child of the root, and save. Setters never create elements, so a setting the
''' created file lacks must be read once through its getter before its setter has any effect.
''' </summary>
Module Mod_CreaFileConfigStampe
    ''' <summary>
    ''' Shared by every method, and each call reloads it from disk before use, so nothing kept here
    ''' lasts between calls and the file is the only lasting state. After a call that saves, the
    ''' document still holds exactly what that call wrote.
    ''' </summary>
    Private myXmlConfig As New System.Xml.XmlDocument
    ''' <summary>
    ''' Starts with a backslash because it is concatenated directly onto the folder path from
    ''' pathCartellaConfig. Every load, create and save builds the full path in this same way, so
    ''' all methods address one file.
    ''' </summary>
    Private ConfigXmlFileStampe As String = "\ConfigStampe.xml"

    ''' <summary>
    ''' Called at the top of every getter but not by any setter. It ensures the configuration folder
    ''' exists before testing for the file, so creaFileconfigStampe can open its writer. An existing
    ''' file is left as it is even when it lacks elements, because the getters add those one at a
    ''' time.
    ''' </summary>
    Public Sub VerificaEsistenzaFileConfigStampe()
        Mod_CreaFileConfig.VerificaEsistDirectoryConfigurazione()
        ' Only a missing file triggers creation. An empty or malformed file passes this test, and
        ' the Load that follows in the caller then throws.
        If Not IO.File.Exists(pathCartellaConfig() + ConfigXmlFileStampe) Then
            creaFileconfigStampe()
        End If
    End Sub

    ''' <summary>
    ''' Writes a fresh file from scratch: a Parametri root holding one configDocStampa block with
    ''' the report model name, the Mod4 flags and four document headings. Opening the writer on an
    ''' existing path replaces its contents, so a direct call discards every setting saved so far.
    ''' VerificaEsistenzaFileConfigStampe calls it only when the file is missing.
    ''' </summary>
    Public Sub creaFileconfigStampe()
        Dim writer As XmlTextWriter
        ' The declaration written next names UTF-8, the same encoding the writer uses for the
        ' bytes it produces.
        writer = New XmlTextWriter(pathCartellaConfig() + ConfigXmlFileStampe, System.Text.Encoding.UTF8)

        ' Use the Formatting property to specify
        ' XML code written in "pretty printed" (indented) format.
        writer.WriteStartDocument(True)
        writer.Formatting = Formatting.Indented
        writer.Indentation = 2

        ' The root element, which every reader takes as DocumentElement before walking its
        ' children. Any other block placed beside configDocStampa would be scanned, extended with
        ' defaults and updated in exactly the same way.
        writer.WriteStartElement("Parametri")

        'Nodo Configurazione documenti per stampa
        Dim t As String
        Dim bitStamparatePagInFattura As Boolean
        Dim bitStampaCodiceAgenteInFattura As Boolean
        Dim bitStampaDDTMod4 As Boolean
        Dim bitStampaOrdiniMod4 As Boolean
        Dim bitStampaPreventiviMod4 As Boolean
        Dim strIntestStampeDDT As String
        Dim strIntestStampePrev As String
        Dim strIntestStampeOrdini As String
        Dim strIntestStampeOrdiniAcq As String

        ' t carries the report model name that ends up in ModelloReport; _ModelloReport reads it
        ' back trimmed.
        t = "Modello1"
        bitStamparatePagInFattura = True
        bitStampaCodiceAgenteInFattura = True
        ' A new file starts with all three Mod4 flags written as False.
        bitStampaDDTMod4 = False
        bitStampaOrdiniMod4 = False
        bitStampaPreventiviMod4 = False
        ' Default heading texts. The heading getters use the same strings when they must add a
        ' missing element, so a newly created file and a repaired one read alike.
        strIntestStampeDDT = "Documento di Trasporto"
        strIntestStampePrev = "Preventivo"
        strIntestStampeOrdini = "Conferma d'Ordine Cliente"
        strIntestStampeOrdiniAcq = "Ordine"
        ' All the values go to creaNodo, which writes them as children of one configDocStampa
        ' element. Layout positions, fonts, row counts and per-document flags are not written
        ' here; their getters add them on first read.
        creaNodo(t, bitStamparatePagInFattura, bitStampaCodiceAgenteInFattura, bitStampaDDTMod4, bitStampaOrdiniMod4, bitStampaPreventiviMod4, strIntestStampeDDT, strIntestStampePrev, strIntestStampeOrdini, strIntestStampeOrdiniAcq, writer)

        ' Closes Parametri. WriteEndDocument then ends the document, and Close flushes the
        ' buffered text to disk, so the file is incomplete until Close returns.
        writer.WriteEndElement()
        writer.WriteEndDocument()

        ' Write the XML to file and close the writer.
        writer.Close()
    End Sub


    ''' <summary>
    ''' Writes the configDocStampa element and its ten children, each an element holding only text.
    ''' Boolean arguments go to WriteString, which takes a String, so Visual Basic converts them to
    ''' "True" or "False". The Boolean getters convert that text back.
    ''' </summary>
    Private Sub creaNodo(ByVal strModelloReport As String, ByVal bitStamparatePagInFattura As Boolean, ByVal bitStampaCodiceAgenteInFattura As Boolean, ByVal bitStampaDDTMod4 As Boolean, ByVal bitStampaOrdiniMod4 As Boolean, ByVal bitStampaPreventiviMod4 As Boolean, ByVal strIntestStampeDDT As String, ByVal strIntestStampePrev As String, ByVal strIntestStampeOrdiniVendita As String, ByVal strIntestStampeOrdiniAcq As String, ByVal writer As XmlTextWriter)
        ' These element names must match, character for character, the names the getters and
        ' setters search for. If one is renamed here, its getter will add a second element
        ' carrying the getter's own default.
        writer.WriteStartElement("configDocStampa")

        writer.WriteStartElement("ModelloReport")
        writer.WriteString(strModelloReport)
        writer.WriteEndElement()

        writer.WriteStartElement("StampaRatePagamentiInDoc")
        writer.WriteString(bitStamparatePagInFattura)
        writer.WriteEndElement()

        writer.WriteStartElement("StampaCodiceAgenteInDoc")
        writer.WriteString(bitStamparatePagInFattura)
        writer.WriteEndElement()

        writer.WriteStartElement("StampaDDTMod4")
        writer.WriteString(bitStampaDDTMod4)
        writer.WriteEndElement()

        writer.WriteStartElement("StampaOrdiniMod4")
        writer.WriteString(bitStampaOrdiniMod4)
        writer.WriteEndElement()

        writer.WriteStartElement("StampaPreventiviMod4")
        writer.WriteString(bitStampaPreventiviMod4)
        writer.WriteEndElement()

        writer.WriteStartElement("IntestStampeDDT")
        writer.WriteString(strIntestStampeDDT)
        writer.WriteEndElement()

        writer.WriteStartElement("IntestStampePrev")
        writer.WriteString(strIntestStampePrev)
        writer.WriteEndElement()

        ' Written as IntestStampeOrdiniVendita; that element name, not the caller's local name, is
        ' what _IntestStampeOrdiniVendita and its setter look up.
        writer.WriteStartElement("IntestStampeOrdiniVendita")
        writer.WriteString(strIntestStampeOrdiniVendita)
        writer.WriteEndElement()

        writer.WriteStartElement("IntestStampeOrdiniAcq")
        writer.WriteString(strIntestStampeOrdiniAcq)
        writer.WriteEndElement()
    End Sub


    'INTESTAZIONI STAMPE
    Public Function _IntestStampeRicFiscale() As String
        ' Heading for the fiscal receipt. The element is named IntestStampaRicFiscale, singular,
        ' unlike the other heading elements, and the setter uses the same spelling. The created
        ' file does not contain it, so the first read of a new file adds it with "Ricevuta
        ' Fiscale" and saves.
        VerificaEsistenzaFileConfigStampe()
        ' Reloading after the existence check makes the document match the file as it is now,
        ' including whatever earlier calls saved.
        myXmlConfig.Load(pathCartellaConfig() + ConfigXmlFileStampe)

        Dim MyNode, MyChildNode, MyNextNode As XmlNode

        ' Only the root's direct children are searched, and within each only its direct children.
        ' Settings nested deeper, or placed directly under the root, are never found.
        MyNode = myXmlConfig.DocumentElement

        ' If the root has no children the loop body never runs, nothing is added, and the function
        ' returns Nothing, the default for String.
        For Each MyChildNode In MyNode.ChildNodes
            If VerificaEsistenzaNodo(MyChildNode, "IntestStampaRicFiscale") = False Then
                ' aggiunge nodeo se non esiste
                Dim percorsonecfg As String = pathCartellaConfig() + ConfigXmlFileStampe
                Dim oNode As XmlNode
                ' CreateNode with an empty namespace gives a plain element, matching the
                ' unprefixed names that the read loop compares against.
                oNode = myXmlConfig.CreateNode(XmlNodeType.Element, "IntestStampaRicFiscale", "")
                oNode.InnerText = "Ricevuta Fiscale"
                MyChildNode.AppendChild(oNode)   ' append it to document as a child
                ' Saved before reading, so the default is kept on disk even if the caller never
                ' sets a value. The read loop below then finds the new element, because it was
                ' appended to the very node being scanned.
                myXmlConfig.Save(percorsonecfg)
            End If
            For Each MyNextNode In MyChildNode.ChildNodes
                If MyNextNode.Name = "IntestStampaRicFiscale" Then
                    ' Trim strips surrounding spaces. Assigning to the function name does not
                    ' return, so if the element appears twice, the last one wins.
                    _IntestStampeRicFiscale = Trim(MyNextNode.InnerText)
                End If
            Next MyNextNode
        Next
    End Function
    ''' <summary>
    ''' Stores a new fiscal receipt heading, trimmed. The file must already exist, since Load throws
    ''' otherwise, and the element must already be present, which _IntestStampeRicFiscale ensures.
    ''' If the element is absent nothing changes, but the file is still rewritten.
    ''' </summary>
    Public Sub _AggIntestStampeRicFIscale(ByVal valore As String)
        myXmlConfig.Load(pathCartellaConfig() + ConfigXmlFileStampe)

        Dim MyNode, MyChildNode, MyNextNode As XmlNode

        MyNode = myXmlConfig.DocumentElement

        ' Every matching element under every child of the root receives the same value, so
        ' duplicate elements are kept in step.
        For Each MyChildNode In MyNode.ChildNodes
            For Each MyNextNode In MyChildNode.ChildNodes
                If MyNextNode.Name = "IntestStampaRicFiscale" Then
                    MyNextNode.InnerText = Trim(valore)
                End If
            Next MyNextNode
            ' The save sits inside the outer loop, so the file is written once per child of the
            ' root. With a single configDocStampa that is one write; with no children the file is
            ' not written.
            myXmlConfig.Save(pathCartellaConfig() + ConfigXmlFileStampe)
        Next
    End Sub

    ''' <summary>
    ''' Heading for transport documents. The created file already holds IntestStampeDDT with the
    ''' same default, so the insertion branch below only runs for a file written without it.
    ''' </summary>
    Public Function _IntestStampeDDT() As String
        VerificaEsistenzaFileConfigStampe()
        myXmlConfig.Load(pathCartellaConfig() + ConfigXmlFileStampe)

        Dim MyNode, MyChildNode, MyNextNode As XmlNode

        MyNode = myXmlConfig.DocumentElement

        For Each MyChildNode In MyNode.ChildNodes
            ' The element name tested, created and read must be the same string in all three
            ' places, or the element is added on every call.
            If VerificaEsistenzaNodo(MyChildNode, "IntestStampeDDT") = False Then
                ' aggiunge nodeo se non esiste
                Dim percorsonecfg As String = pathCartellaConfig() + ConfigXmlFileStampe
                Dim oNode As XmlNode
                oNode = myXmlConfig.CreateNode(XmlNodeType.Element, "IntestStampeDDT", "")
                oNode.InnerText = "Documento di Trasporto"
                MyChildNode.AppendChild(oNode)   ' append it to document as a child
                myXmlConfig.Save(percorsonecfg)
            End If
            For Each MyNextNode In MyChildNode.ChildNodes
                If MyNextNode.Name = "IntestStampeDDT" Then
                    _IntestStampeDDT = Trim(MyNextNode.InnerText)
                End If
            Next MyNextNode
        Next
    End Function
    ''' <summary>
    ''' Same flow as the fiscal receipt setter, but for IntestStampeDDT. Trim means leading or
    ''' trailing spaces from the caller are never stored.
    ''' </summary>
    Public Sub _AggIntestStampeDDT(ByVal valore As String)
        myXmlConfig.Load(pathCartellaConfig() + ConfigXmlFileStampe)

        Dim MyNode, MyChildNode, MyNextNode As XmlNode

        MyNode = myXmlConfig.DocumentElement

        For Each MyChildNode In MyNode.ChildNodes
            For Each MyNextNode In MyChildNode.ChildNodes
                If MyNextNode.Name = "IntestStampeDDT" Then
                    MyNextNode.InnerText = Trim(valore)
                End If
            Next MyNextNode
            myXmlConfig.Save(pathCartellaConfig() + ConfigXmlFileStampe)
        Next
    End Sub

    ''' <summary>
    ''' Heading for quotes. It is read back trimmed, so a value saved through _AggIntestStampePrev
    ''' comes back unchanged, with no extra spaces.
    ''' </summary>
    Public Function _IntestStampePrev() As String
        VerificaEsistenzaFileConfigStampe()
        myXmlConfig.Load(pathCartellaConfig() + ConfigXmlFileStampe)

        Dim MyNode, MyChildNode, MyNextNode As XmlNode

        MyNode = myXmlConfig.DocumentElement

        For Each MyChildNode In MyNode.ChildNodes
            ' A file whose block lacks IntestStampePrev gets it here with "Preventivo", the same
            ' text creaFileconfigStampe writes.
            If VerificaEsistenzaNodo(MyChildNode, "IntestStampePrev") = False Then
                ' aggiunge nodeo se non esiste
                Dim percorsonecfg As String = pathCartellaConfig() + ConfigXmlFileStampe
                Dim oNode As XmlNode
                oNode = myXmlConfig.CreateNode(XmlNodeType.Element, "IntestStampePrev", "")
                oNode.InnerText = "Preventivo"
                MyChildNode.AppendChild(oNode)   ' append it to document as a child
                myXmlConfig.Save(percorsonecfg)
            End If
            For Each MyNextNode In MyChildNode.ChildNodes
                If MyNextNode.Name = "IntestStampePrev" Then
                    _IntestStampePrev = Trim(MyNextNode.InnerText)
                End If
            Next MyNextNode
        Next
    End Function
    ''' <summary>
    ''' Requires an existing file and an existing IntestStampePrev element. The element exists in
    ''' any file made by creaFileconfigStampe, so no prior read is needed there.
    ''' </summary>
    Public Sub _AggIntestStampePrev(ByVal valore As String)
        myXmlConfig.Load(pathCartellaConfig() + ConfigXmlFileStampe)

        Dim MyNode, MyChildNode, MyNextNode As XmlNode

        MyNode = myXmlConfig.DocumentElement

        For Each MyChildNode In MyNode.ChildNodes
            For Each MyNextNode In MyChildNode.ChildNodes
                If MyNextNode.Name = "IntestStampePrev" Then
                    MyNextNode.InnerText = Trim(valore)
                End If
            Next MyNextNode
            myXmlConfig.Save(pathCartellaConfig() + ConfigXmlFileStampe)
        Next
    End Sub

    ''' <summary>
    ''' Heading for customer order confirmations, stored under IntestStampeOrdiniVendita. The
    ''' default text matches the one creaFileconfigStampe writes.
    ''' </summary>
    Public Function _IntestStampeOrdiniVendita() As String
        VerificaEsistenzaFileConfigStampe()
        myXmlConfig.Load(pathCartellaConfig() + ConfigXmlFileStampe)

        Dim MyNode, MyChildNode, MyNextNode As XmlNode

        MyNode = myXmlConfig.DocumentElement

        For Each MyChildNode In MyNode.ChildNodes
            If VerificaEsistenzaNodo(MyChildNode, "IntestStampeOrdiniVendita") = False Then
                ' aggiunge nodeo se non esiste
                Dim percorsonecfg As String = pathCartellaConfig() + ConfigXmlFileStampe
                Dim oNode As XmlNode
                oNode = myXmlConfig.CreateNode(XmlNodeType.Element, "IntestStampeOrdiniVendita", "")
                ' The apostrophe in the default is plain text; setting InnerText escapes it as
                ' needed when the document is saved.
                oNode.InnerText = "Conferma d'Ordine Cliente"
                MyChildNode.AppendChild(oNode)   ' append it to document as a child
                myXmlConfig.Save(percorsonecfg)
            End If
            For Each MyNextNode In MyChildNode.ChildNodes
                If MyNextNode.Name = "IntestStampeOrdiniVendita" Then
                    _IntestStampeOrdiniVendita = Trim(MyNextNode.InnerText)
                End If
            Next MyNextNode
        Next
    End Function
    ''' <summary>
    ''' Overwrites IntestStampeOrdiniVendita with the trimmed value. A value that is only spaces is
    ''' stored as an empty element, which the getter then returns as an empty string.
    ''' </summary>
    Public Sub _AggIntestStampeOrdiniVendita(ByVal valore As String)
        myXmlConfig.Load(pathCartellaConfig() + ConfigXmlFileStampe)

        Dim MyNode, MyChildNode, MyNextNode As XmlNode

        MyNode = myXmlConfig.DocumentElement

        For Each MyChildNode In MyNode.ChildNodes
            For Each MyNextNode In MyChildNode.ChildNodes
                If MyNextNode.Name = "IntestStampeOrdiniVendita" Then
                    MyNextNode.InnerText = Trim(valore)
                End If
            Next MyNextNode
            myXmlConfig.Save(pathCartellaConfig() + ConfigXmlFileStampe)
        Next
    End Sub

    ''' <summary>
    ''' Heading for purchase orders, read from IntestStampeOrdiniAcq and defaulting to "Ordine" when
    ''' the element has to be added.
    ''' </summary>
    Public Function _IntestStampeOrdiniAcq() As String
        VerificaEsistenzaFileConfigStampe()
        myXmlConfig.Load(pathCartellaConfig() + ConfigXmlFileStampe)

        Dim MyNode, MyChildNode, MyNextNode As XmlNode

        MyNode = myXmlConfig.DocumentElement

        For Each MyChildNode In MyNode.ChildNodes
            If VerificaEsistenzaNodo(MyChildNode, "IntestStampeOrdiniAcq") = False Then
                ' aggiunge nodeo se non esiste
                Dim percorsonecfg As String = pathCartellaConfig() + ConfigXmlFileStampe
                Dim oNode As XmlNode
                oNode = myXmlConfig.CreateNode(XmlNodeType.Element, "IntestStampeOrdiniAcq", "")
                oNode.InnerText = "Ordine"
                MyChildNode.AppendChild(oNode)   ' append it to document as a child
                myXmlConfig.Save(percorsonecfg)
            End If
            For Each MyNextNode In MyChildNode.ChildNodes
                If MyNextNode.Name = "IntestStampeOrdiniAcq" Then
                    _IntestStampeOrdiniAcq = Trim(MyNextNode.InnerText)
                End If
            Next MyNextNode
        Next
    End Function
    ''' <summary>
    ''' Setter for the purchase order heading. Like the other setters it reloads first, so it
    ''' overwrites only this element and keeps every other setting saved on disk.
    ''' </summary>
    Public Sub _AggIntestStampeOrdiniAcq(ByVal valore As String)
        myXmlConfig.Load(pathCartellaConfig() + ConfigXmlFileStampe)

        Dim MyNode, MyChildNode, MyNextNode As XmlNode

        MyNode = myXmlConfig.DocumentElement

        For Each MyChildNode In MyNode.ChildNodes
            For Each MyNextNode In MyChildNode.ChildNodes
                If MyNextNode.Name = "IntestStampeOrdiniAcq" Then
                    MyNextNode.InnerText = Trim(valore)
                End If
            Next MyNextNode
            myXmlConfig.Save(pathCartellaConfig() + ConfigXmlFileStampe)
        Next
    End Sub

    ''' <summary>
    ''' Unlike the other getters, this one adds nothing when ModelloReport is absent; it then
    ''' returns Nothing. The created file holds "Modello1", so that case arises only for a file
    ''' written without it.
    ''' </summary>
    Public Function _ModelloReport() As String
        VerificaEsistenzaFileConfigStampe()
        myXmlConfig.Load(pathCartellaConfig() + ConfigXmlFileStampe)

        Dim MyNode, MyChildNode, MyNextNode As XmlNode

        MyNode = myXmlConfig.DocumentElement

        For Each MyChildNode In MyNode.ChildNodes
            For Each MyNextNode In MyChildNode.ChildNodes
                If MyNextNode.Name = "ModelloReport" Then
                    _ModelloReport = Trim(MyNextNode.InnerText)
                End If
            Next MyNextNode
        Next
    End Function
    ''' <summary>
    ''' Writes the model name exactly as given, without Trim, so surrounding spaces are stored. The
    ''' getter trims them away again on reading.
    ''' </summary>
    Public Sub _AggiornaModelloReport(ByVal strModelloReporta As String)
        myXmlConfig.Load(pathCartellaConfig() + ConfigXmlFileStampe)

        Dim MyNode, MyChildNode, MyNextNode As XmlNode

        MyNode = myXmlConfig.DocumentElement

        For Each MyChildNode In MyNode.ChildNodes
            For Each MyNextNode In MyChildNode.ChildNodes
                If MyNextNode.Name = "ModelloReport" Then
                    MyNextNode.InnerText = strModelloReporta
                End If
            Next MyNextNode
            myXmlConfig.Save(pathCartellaConfig() + ConfigXmlFileStampe)
        Next
    End Sub

    ''' <summary>
    ''' Stores the flag as text: assigning a Boolean to InnerText converts it to "True" or "False",
    ''' which _StampaDDTMod4 converts back. Nothing is inserted here, so the element must already
    ''' exist; the created file contains it.
    ''' </summary>
    Public Sub _AggiornaDDTMod4(ByVal bitAbilita As Boolean)
        myXmlConfig.Load(pathCartellaConfig() + ConfigXmlFileStampe)

        Dim MyNode, MyChildNode, MyNextNode As XmlNode

        MyNode = myXmlConfig.DocumentElement

        For Each MyChildNode In MyNode.ChildNodes
            For Each MyNextNode In MyChildNode.ChildNodes
                If MyNextNode.Name = "StampaDDTMod4" Then
                    MyNextNode.InnerText = bitAbilita
                End If
            Next MyNextNode
            myXmlConfig.Save(pathCartellaConfig() + ConfigXmlFileStampe)
        Next
    End Sub
    ''' <summary>
    ''' Same flow as _AggiornaDDTMod4, but for the StampaOrdiniMod4 element, which _StampaOrdiniMod4
    ''' reads back.
    ''' </summary>
    Public Sub _AggiornaOrdiniMod4(ByVal bitAbilita As Boolean)
        myXmlConfig.Load(pathCartellaConfig() + ConfigXmlFileStampe)

        Dim MyNode, MyChildNode, MyNextNode As XmlNode

        MyNode = myXmlConfig.DocumentElement

        For Each MyChildNode In MyNode.ChildNodes
            For Each MyNextNode In MyChildNode.ChildNodes
                If MyNextNode.Name = "StampaOrdiniMod4" Then
                    MyNextNode.InnerText = bitAbilita
                End If
            Next MyNextNode
            myXmlConfig.Save(pathCartellaConfig() + ConfigXmlFileStampe)
        Next
    End Sub
    ''' <summary>
    ''' Same flow as _AggiornaDDTMod4, but for the StampaPreventiviMod4 element, which
    ''' _StampaPreventiviMod4 reads back.
    ''' </summary>
    Public Sub _AggiornaPreventiviMod4(ByVal bitAbilita As Boolean)
        myXmlConfig.Load(pathCartellaConfig() + ConfigXmlFileStampe)

        Dim MyNode, MyChildNode, MyNextNode As XmlNode

        MyNode = myXmlConfig.DocumentElement

        For Each MyChildNode In MyNode.ChildNodes
            For Each MyNextNode In MyChildNode.ChildNodes
                If MyNextNode.Name = "StampaPreventiviMod4" Then
                    MyNextNode.InnerText = bitAbilita
                End If
            Next MyNextNode
            myXmlConfig.Save(pathCartellaConfig() + ConfigXmlFileStampe)
        Next
    End Sub

    ''' <summary>
    ''' Reads StampaRatePagamentiInDoc, adding it as "True" if absent. The text is converted to
    ''' Boolean on return: "True" and "False" work in any letter case, as do numeric strings, while
    ''' other text, such as an empty element, throws InvalidCastException.
    ''' </summary>
    Public Function _StampaRatePagamentiInFattura() As Boolean
        VerificaEsistenzaFileConfigStampe()
        myXmlConfig.Load(pathCartellaConfig() + ConfigXmlFileStampe)

        Dim MyNode, MyChildNode, MyNextNode As XmlNode

        MyNode = myXmlConfig.DocumentElement

        For Each MyChildNode In MyNode.ChildNodes
            If VerificaEsistenzaNodo(MyChildNode, "StampaRatePagamentiInDoc") = False Then
                ' aggiunge nodeo se non esiste
                Dim percorsonecfg As String = pathCartellaConfig() + ConfigXmlFileStampe
                Dim oNode As XmlNode
                oNode = myXmlConfig.CreateNode(XmlNodeType.Element, "StampaRatePagamentiInDoc", "")
                oNode.InnerText = "True"
                MyChildNode.AppendChild(oNode)   ' append it to document as a child
                myXmlConfig.Save(percorsonecfg)
            End If
            For Each MyNextNode In MyChildNode.ChildNodes
                If MyNextNode.Name = "StampaRatePagamentiInDoc" Then
                    ' Implicit String-to-Boolean conversion. If no element matches, the result
                    ' stays False, the default for Boolean.
                    _StampaRatePagamentiInFattura = MyNextNode.InnerText
                End If
            Next MyNextNode
        Next
    End Function
    ''' <summary>
    ''' The Boolean becomes "True" or "False" as InnerText, the same form the getter converts back
    ''' and that creaFileconfigStampe writes.
    ''' </summary>
    Public Sub _Agg_StampaRatePagamentiInFattura(ByVal bitStampaRatePagamentiInDoc As Boolean)
        myXmlConfig.Load(pathCartellaConfig() + ConfigXmlFileStampe)

        Dim MyNode, MyChildNode, MyNextNode As XmlNode

        MyNode = myXmlConfig.DocumentElement

        For Each MyChildNode In MyNode.ChildNodes
            For Each MyNextNode In MyChildNode.ChildNodes
                If MyNextNode.Name = "StampaRatePagamentiInDoc" Then
                    MyNextNode.InnerText = bitStampaRatePagamentiInDoc
                End If
            Next MyNextNode
            myXmlConfig.Save(pathCartellaConfig() + ConfigXmlFileStampe)
        Next
    End Sub


    ''' <summary>
    ''' Reads StampaCodiceAgenteInDoc, the element the created file holds in its second flag
    ''' position, adding it as "True" if absent.
    ''' </summary>
    Public Function _StampaCodiceAgenteInFattura() As Boolean
        VerificaEsistenzaFileConfigStampe()
        myXmlConfig.Load(pathCartellaConfig() + ConfigXmlFileStampe)

        Dim MyNode, MyChildNode, MyNextNode As XmlNode

        MyNode = myXmlConfig.DocumentElement

        For Each MyChildNode In MyNode.ChildNodes
            If VerificaEsistenzaNodo(MyChildNode, "StampaCodiceAgenteInDoc") = False Then
                ' aggiunge nodeo se non esiste
                Dim percorsonecfg As String = pathCartellaConfig() + ConfigXmlFileStampe
                Dim oNode As XmlNode
                oNode = myXmlConfig.CreateNode(XmlNodeType.Element, "StampaCodiceAgenteInDoc", "")
                oNode.InnerText = "True"
                MyChildNode.AppendChild(oNode)   ' append it to document as a child
                myXmlConfig.Save(percorsonecfg)
            End If
            For Each MyNextNode In MyChildNode.ChildNodes
                If MyNextNode.Name = "StampaCodiceAgenteInDoc" Then
                    ' Converted to Boolean on return, under the same rules as
                    ' _StampaRatePagamentiInFattura.
                    _StampaCodiceAgenteInFattura = MyNextNode.InnerText
                End If
            Next MyNextNode
        Next
    End Function
    ''' <summary>
    ''' Overwrites StampaCodiceAgenteInDoc. The element exists in any created file, so this setter
    ''' works without the getter being called first.
    ''' </summary>
    Public Sub _Agg_StampaCodiceAgenteInFattura(ByVal bitStampaCodiceAgenteInDoc As Boolean)
        myXmlConfig.Load(pathCartellaConfig() + ConfigXmlFileStampe)

        Dim MyNode, MyChildNode, MyNextNode As XmlNode

        MyNode = myXmlConfig.DocumentElement

        For Each MyChildNode In MyNode.ChildNodes
            For Each MyNextNode In MyChildNode.ChildNodes
                If MyNextNode.Name = "StampaCodiceAgenteInDoc" Then
                    MyNextNode.InnerText = bitStampaCodiceAgenteInDoc
                End If
            Next MyNextNode
            myXmlConfig.Save(pathCartellaConfig() + ConfigXmlFileStampe)
        Next
    End Sub

    ''' <summary>
    ''' The default added here is True, while creaFileconfigStampe writes False. A newly created
    ''' file therefore reads False, and only a file lacking the element reads True.
    ''' </summary>
    Public Function _StampaDDTMod4() As Boolean
        VerificaEsistenzaFileConfigStampe()
        myXmlConfig.Load(pathCartellaConfig() + ConfigXmlFileStampe)

        Dim MyNode, MyChildNode, MyNextNode As XmlNode

        MyNode = myXmlConfig.DocumentElement

        For Each MyChildNode In MyNode.ChildNodes
            If VerificaEsistenzaNodo(MyChildNode, "StampaDDTMod4") = False Then
                ' aggiunge nodeo se non esiste
                Dim percorsonecfg As String = pathCartellaConfig() + ConfigXmlFileStampe
                Dim oNode As XmlNode
                oNode = myXmlConfig.CreateNode(XmlNodeType.Element, "StampaDDTMod4", "")
                oNode.InnerText = "True"
                MyChildNode.AppendChild(oNode)   ' append it to document as a child
                myXmlConfig.Save(percorsonecfg)
            End If
            For Each MyNextNode In MyChildNode.ChildNodes
                If MyNextNode.Name = "StampaDDTMod4" Then
                    _StampaDDTMod4 = MyNextNode.InnerText
                End If
            Next MyNextNode
        Next
    End Function
    ''' <summary>
    ''' As with _StampaDDTMod4, the insertion default is True but the created file holds False, so
    ''' the result depends on how the file came to lack the element.
    ''' </summary>
    Public Function _StampaPreventiviMod4() As Boolean
        VerificaEsistenzaFileConfigStampe()
        myXmlConfig.Load(pathCartellaConfig() + ConfigXmlFileStampe)

        Dim MyNode, MyChildNode, MyNextNode As XmlNode

        MyNode = myXmlConfig.DocumentElement

        For Each MyChildNode In MyNode.ChildNodes
            If VerificaEsistenzaNodo(MyChildNode, "StampaPreventiviMod4") = False Then
                ' aggiunge nodeo se non esiste
                Dim percorsonecfg As String = pathCartellaConfig() + ConfigXmlFileStampe
                Dim oNode As XmlNode
                oNode = myXmlConfig.CreateNode(XmlNodeType.Element, "StampaPreventiviMod4", "")
                oNode.InnerText = "True"
                MyChildNode.AppendChild(oNode)   ' append it to document as a child
                myXmlConfig.Save(percorsonecfg)
            End If
            For Each MyNextNode In MyChildNode.ChildNodes
                If MyNextNode.Name = "StampaPreventiviMod4" Then
                    _StampaPreventiviMod4 = MyNextNode.InnerText
                End If
            Next MyNextNode
        Next
    End Function
    ''' <summary>
    ''' Reads StampaOrdiniMod4; the text is converted to Boolean, and a missing element is added as
    ''' "True".
    ''' </summary>
    Public Function _StampaOrdiniMod4() As Boolean
        VerificaEsistenzaFileConfigStampe()
        myXmlConfig.Load(pathCartellaConfig() + ConfigXmlFileStampe)

        Dim MyNode, MyChildNode, MyNextNode As XmlNode

        MyNode = myXmlConfig.DocumentElement

        For Each MyChildNode In MyNode.ChildNodes
            If VerificaEsistenzaNodo(MyChildNode, "StampaOrdiniMod4") = False Then
                ' aggiunge nodeo se non esiste
                Dim percorsonecfg As String = pathCartellaConfig() + ConfigXmlFileStampe
                Dim oNode As XmlNode
                oNode = myXmlConfig.CreateNode(XmlNodeType.Element, "StampaOrdiniMod4", "")
                oNode.InnerText = "True"
                MyChildNode.AppendChild(oNode)   ' append it to document as a child
                myXmlConfig.Save(percorsonecfg)
            End If
            For Each MyNextNode In MyChildNode.ChildNodes
                If MyNextNode.Name = "StampaOrdiniMod4" Then
                    _StampaOrdiniMod4 = MyNextNode.InnerText
                End If
            Next MyNextNode
        Next
    End Function
    ''' <summary>
    ''' Per-document-type flag: strTipoDoc is appended to StampaDestinazioneInDoc_ to form the
    ''' element name, so a type of "DDT" gives StampaDestinazioneInDoc_DDT. Each new type gets its
    ''' own element, defaulting to True. The result must be a valid XML element name, or CreateNode
    ''' throws.
    ''' </summary>
    Public Function _StampaDestinazione(ByVal strTipoDoc As String) As Boolean
        VerificaEsistenzaFileConfigStampe()
        myXmlConfig.Load(pathCartellaConfig() + ConfigXmlFileStampe)

        Dim MyNode, MyChildNode, MyNextNode As XmlNode

        MyNode = myXmlConfig.DocumentElement

        For Each MyChildNode In MyNode.ChildNodes
            ' The same concatenation is repeated for the test, the creation and the comparison, so
            ' all three always refer to the same element.
            If VerificaEsistenzaNodo(MyChildNode, "StampaDestinazioneInDoc_" + strTipoDoc) = False Then
                ' aggiunge nodeo se non esiste
                Dim percorsonecfg As String = pathCartellaConfig() + ConfigXmlFileStampe
                Dim oNode As XmlNode
                oNode = myXmlConfig.CreateNode(XmlNodeType.Element, "StampaDestinazioneInDoc_" + strTipoDoc, "")
                oNode.InnerText = "True"
                MyChildNode.AppendChild(oNode)   ' append it to document as a child
                myXmlConfig.Save(percorsonecfg)
            End If
            For Each MyNextNode In MyChildNode.ChildNodes
                If MyNextNode.Name = "StampaDestinazioneInDoc_" + strTipoDoc Then
                    _StampaDestinazione = MyNextNode.InnerText
                End If
            Next MyNextNode
        Next
    End Function
    ''' <summary>
    ''' Takes the document type first and the value second, and builds the same
    ''' StampaDestinazioneInDoc_ name as the getter. An unseen type is not created here.
    ''' </summary>
    Public Sub _Agg_StampaDestinazione(ByVal strTipoDoc As String, ByVal bitvalore As Boolean)
        myXmlConfig.Load(pathCartellaConfig() + ConfigXmlFileStampe)

        Dim MyNode, MyChildNode, MyNextNode As XmlNode

        MyNode = myXmlConfig.DocumentElement

        For Each MyChildNode In MyNode.ChildNodes
            For Each MyNextNode In MyChildNode.ChildNodes
                If MyNextNode.Name = "StampaDestinazioneInDoc_" + strTipoDoc Then
                    MyNextNode.InnerText = bitvalore
                End If
            Next MyNextNode
            myXmlConfig.Save(pathCartellaConfig() + ConfigXmlFileStampe)
        Next
    End Sub

    ''' <summary>
    ''' Per-document-type flag for the customer phone number, stored under StampaNumTelClienteInDoc_
    ''' followed by strTipoDoc, defaulting to True.
    ''' </summary>
    Public Function _StampaNumTelClienteInDoc(ByVal strTipoDoc As String) As Boolean
        VerificaEsistenzaFileConfigStampe()
        myXmlConfig.Load(pathCartellaConfig() + ConfigXmlFileStampe)

        Dim MyNode, MyChildNode, MyNextNode As XmlNode

        MyNode = myXmlConfig.DocumentElement

        For Each MyChildNode In MyNode.ChildNodes
            If VerificaEsistenzaNodo(MyChildNode, "StampaNumTelClienteInDoc_" + strTipoDoc) = False Then
                ' aggiunge nodeo se non esiste
                Dim percorsonecfg As String = pathCartellaConfig() + ConfigXmlFileStampe
                Dim oNode As XmlNode
                oNode = myXmlConfig.CreateNode(XmlNodeType.Element, "StampaNumTelClienteInDoc_" + strTipoDoc, "")
                oNode.InnerText = "True"
                MyChildNode.AppendChild(oNode)   ' append it to document as a child
                myXmlConfig.Save(percorsonecfg)
            End If
            For Each MyNextNode In MyChildNode.ChildNodes
                If MyNextNode.Name = "StampaNumTelClienteInDoc_" + strTipoDoc Then
                    _StampaNumTelClienteInDoc = MyNextNode.InnerText
                End If
            Next MyNextNode
        Next
    End Function
    ''' <summary>
    ''' Overwrites StampaNumTelClienteInDoc_ plus strTipoDoc. Call the getter for that type once
    ''' first if the element may not exist yet.
    ''' </summary>
    Public Sub _Agg_StampaNumTelClienteInDoc(ByVal strTipoDoc As String, ByVal bitvalore As Boolean)
        myXmlConfig.Load(pathCartellaConfig() + ConfigXmlFileStampe)

        Dim MyNode, MyChildNode, MyNextNode As XmlNode

        MyNode = myXmlConfig.DocumentElement

        For Each MyChildNode In MyNode.ChildNodes
            For Each MyNextNode In MyChildNode.ChildNodes
                If MyNextNode.Name = "StampaNumTelClienteInDoc_" + strTipoDoc Then
                    MyNextNode.InnerText = bitvalore
                End If
            Next MyNextNode
            myXmlConfig.Save(pathCartellaConfig() + ConfigXmlFileStampe)
        Next
    End Sub
    ''' <summary>
    ''' The element prefix is ModelloRpt_, not ModelloReport, so these per-type flags are separate
    ''' from the model name that _ModelloReport returns. The default, when the element has to be
    ''' added, is False.
    ''' </summary>
    Public Function _StampaTipoReport(ByVal strTipo As String) As Boolean
        VerificaEsistenzaFileConfigStampe()
        myXmlConfig.Load(pathCartellaConfig() + ConfigXmlFileStampe)

        Dim MyNode, MyChildNode, MyNextNode As XmlNode

        MyNode = myXmlConfig.DocumentElement

        For Each MyChildNode In MyNode.ChildNodes
            If VerificaEsistenzaNodo(MyChildNode, "ModelloRpt_" + strTipo) = False Then
                ' aggiunge nodeo se non esiste
                Dim percorsonecfg As String = pathCartellaConfig() + ConfigXmlFileStampe
                Dim oNode As XmlNode
                oNode = myXmlConfig.CreateNode(XmlNodeType.Element, "ModelloRpt_" + strTipo, "")
                oNode.InnerText = "False"
                MyChildNode.AppendChild(oNode)   ' append it to document as a child
                myXmlConfig.Save(percorsonecfg)
            End If
            For Each MyNextNode In MyChildNode.ChildNodes
                If MyNextNode.Name = "ModelloRpt_" + strTipo Then
                    _StampaTipoReport = MyNextNode.InnerText
                End If
            Next MyNextNode
        Next
    End Function


    ''' <summary>
    ''' Returns any numeric layout value by element name, not only X positions: Y positions, widths,
    ''' heights, detail row limits and the top margin offset all go through here. A missing element
    ''' takes its default from PosPredefXCol_Stampa.
    ''' </summary>
    Public Function _XPosColStampa(ByVal nomeCol As String) As Single
        VerificaEsistenzaFileConfigStampe()
        myXmlConfig.Load(pathCartellaConfig() + ConfigXmlFileStampe)

        Dim MyNode, MyChildNode, MyNextNode As XmlNode

        MyNode = myXmlConfig.DocumentElement

        For Each MyChildNode In MyNode.ChildNodes
            ' nomeCol is used directly as the element name, so it must be a valid XML name and
            ' must not clash with the name of another kind of setting.
            If VerificaEsistenzaNodo(MyChildNode, nomeCol) = False Then
                ' aggiunge nodeo se non esiste
                Dim percorsonecfg As String = pathCartellaConfig() + ConfigXmlFileStampe
                Dim oNode As XmlNode
                oNode = myXmlConfig.CreateNode(XmlNodeType.Element, nomeCol, "")
                ' A Single assigned to InnerText becomes text in the current culture's number
                ' format, so 7.62 may be written as 7,62. The read below converts it back with the
                ' same culture. An unknown name gets 0 as its stored default.
                oNode.InnerText = PosPredefXCol_Stampa(nomeCol)
                MyChildNode.AppendChild(oNode)   ' append it to document as a child
                myXmlConfig.Save(percorsonecfg)
            End If
            For Each MyNextNode In MyChildNode.ChildNodes
                If MyNextNode.Name = nomeCol Then
                    ' String-to-Single conversion. Text that is not a number throws
                    ' InvalidCastException, and with no match the result is 0.
                    _XPosColStampa = MyNextNode.InnerText
                End If
            Next MyNextNode
        Next
    End Function

    ''' <summary>
    ''' Built-in default for one layout name. Every default is assigned to a local on each call,
    ''' then Select Case returns the one named. A name that matches no case returns 0, the Single
    ''' default, so new keys must be added both as a local and as a case.
    ''' </summary>
    Public Function PosPredefXCol_Stampa(nomeColonna As String) As Single
        Dim pred_xCodArt, pred_xDescr, pred_xUm, pred_xQta, pred_xPrezzo, pred_xSconto, pred_xImporto, pred_xCodIva, pred_xLineaVertDx, pred_posYDettagli, pred_posYDettagliFinale As Single
        Dim pred_xLogo, pred_YLogo, pred_HeightLogo, pred_WidthLogo As Single
        Dim pred_xRectTopDestinatario, pred_YRectTopDestinatario, pred_WidthTopDestinatario, pred_HeightTopDestinatario As Single
        Dim pred_xRectTipoDoc, pred_YRectTipoDoc, pred_WidthTipoDoc, pred_HeightTipoDoc As Single
        Dim pred_xRectNumDoc, pred_YRectNumDoc, pred_WidthNumDoc, pred_HeightNumDoc As Single
        Dim pred_xRectDataDoc, pred_YRectDataDoc, pred_WidthDataDoc, pred_HeightDataDoc As Single
        Dim pred_xRectCodCliente, pred_YRectCodCliente, pred_WidthCodCliente, pred_HeightCodCliente As Single
        Dim pred_xRectPiva, pred_YRectPiva, pred_WidthPiva, pred_HeightPiva As Single
        Dim pred_xRectCodFisc, pred_YRectCodFisc, pred_WidthCodFisc, pred_HeightCodFisc As Single
        Dim pred_xRectNPagina, pred_YRectNPagina, pred_WidthNPagina, pred_HeightNPagina As Single
        Dim pred_xRectDescrPag, pred_YRectDescrPag, pred_WidthDescrPag, pred_HeightDescrPag As Single
        Dim pred_xRectBanca, pred_YRectBanca, pred_WidthBanca, pred_HeightBanca As Single
        Dim pred_xRectTotMerce, pred_YRectTotMerce, pred_WidthTotMerce, pred_HeightTotMerce As Single
        Dim pred_xRectTotSconto, pred_YRectTotSconto, pred_WidthTotSconto, pred_HeightTotSconto As Single
        Dim pred_xRectNettoMerce, pred_YRectNettoMerce, pred_WidthNettoMerce, pred_HeightNettoMerce As Single
        Dim pred_xRectTotImponibile, pred_YRectTotImponibile, pred_WidthTotImponibile, pred_HeightTotImponibile As Single
        Dim pred_xRectTotImposta, pred_YRectTotImposta, pred_WidthTotImposta, pred_HeightTotImposta As Single
        Dim pred_xRectTotDoc, pred_YRectTotDoc, pred_WidthTotDoc, pred_HeightTotDoc As Single
        Dim pred_xRectNote, pred_YRectNote, pred_WidthNote, pred_HeightNote As Single
        Dim pred_xRectCodIvaRiep, pred_YRectCodIvaRiep, pred_WidthCodIvaRiep, pred_HeightCodIvaRiep As Single
        Dim pred_xRectImponibileIvaRiep, pred_YRectImponibileIvaRiep, pred_WidthImponibileIvaRiep, pred_HeightImponibileIvaRiep As Single
        Dim pred_xRectAliqIvaRiep, pred_YRectAliqIvaRiep, pred_WidthAliqIvaRiep, pred_HeightAliqIvaRiep As Single
        Dim pred_xRectImpostaIvaRiep, pred_YRectImpostaIvaRiep, pred_WidthImpostaIvaRiep, pred_HeightImpostaIvaRiep As Single

        Dim pred_Y_IncrMargineSuper As Single

        'logo
        pred_xLogo = 7.62
        ' Logo box at x 7.62 and y 8, 50 by 50.
        pred_YLogo = 8
        pred_HeightLogo = 50
        pred_WidthLogo = 50

        'TipoDoc
        pred_xRectTipoDoc = 7.62
        ' The document type box sits above the number box: 70 + 10 = 80, where the number and date
        ' row starts.
        pred_YRectTipoDoc = 70
        pred_WidthTipoDoc = 40
        pred_HeightTipoDoc = 10

        'numerodoc
        pred_xRectNumDoc = 7.62
        pred_YRectNumDoc = 80
        pred_WidthNumDoc = 40
        pred_HeightNumDoc = 10

        'datadoc
        pred_xRectDataDoc = 47.5
        ' The date box starts at 47.5, beside the number box, which runs from 7.62 for 40 units to
        ' 47.62.
        pred_YRectDataDoc = 80
        pred_WidthDataDoc = 40
        pred_HeightDataDoc = 10

        'Rettangolo Destinatario merce
        pred_xRectTopDestinatario = 114
        ' The recipient box is at the upper right, from x 114 to 114 + 80 = 194 and from y 20 to
        ' 40.
        pred_YRectTopDestinatario = 20
        pred_WidthTopDestinatario = 80
        pred_HeightTopDestinatario = 20

        'codice cliente
        pred_xRectCodCliente = 7.62
        ' The customer row at y 90 holds four boxes side by side. Code starts at 7.62, VAT number
        ' at 47.5, and tax code at 88 with width 100, ending at 188 where the page number box
        ' starts; that box ends at 188 + 13 = 201.
        pred_YRectCodCliente = 90
        pred_WidthCodCliente = 40
        pred_HeightCodCliente = 10

        'piva
        pred_xRectPiva = 47.5
        pred_YRectPiva = 90
        pred_WidthPiva = 40
        pred_HeightPiva = 10

        'cod Fisc
        pred_xRectCodFisc = 88
        pred_YRectCodFisc = 90
        pred_WidthCodFisc = 100
        pred_HeightCodFisc = 10

        'n pagina
        pred_xRectNPagina = 188
        pred_YRectNPagina = 90
        pred_WidthNPagina = 13
        pred_HeightNPagina = 10

        'descrizione pagamento
        pred_xRectDescrPag = 7.62
        ' The payment row at y 100: payment description from 7.62 for 80 units, then the bank from
        ' 88 for 100 units.
        pred_YRectDescrPag = 100
        pred_WidthDescrPag = 80
        pred_HeightDescrPag = 10

        'banca
        pred_xRectBanca = 88
        pred_YRectBanca = 100
        pred_WidthBanca = 100
        pred_HeightBanca = 10

        ' The detail rows run from y 118 down to y 220. Every footer position below is computed
        ' from the end value, so changing 220 moves all the totals, notes and VAT boxes together.
        pred_posYDettagli = 118
        pred_posYDettagliFinale = 220

        ' Column start positions for the detail rows, left to right. Each column's width is the
        ' gap to the next start, e.g. the description runs 114.3 − 38.1 = 76.2, and xLineaVertDx
        ' at 200.66 closes the last column.
        pred_xCodArt = 7.62
        pred_xDescr = 38.1
        pred_xUm = 114.3
        pred_xQta = 127
        pred_xPrezzo = 139.7
        pred_xSconto = 157.48
        pred_xImporto = 170.18
        pred_xCodIva = 190.03
        pred_xLineaVertDx = 200.66

        ''Rect totale merce
        pred_xRectTotMerce = 7.62
        ' The totals row sits 20 below the detail end: 220 + 20 = 240, the same value for goods
        ' total, discount, net goods, taxable amount and tax.
        pred_YRectTotMerce = pred_posYDettagliFinale + 20
        pred_WidthTotMerce = 32
        pred_HeightTotMerce = 10

        ''Rect totale Sconto
        pred_xRectTotSconto = 40.5
        ' The discount box starts at 40.5, just past the goods total (7.62 + 32 = 39.62), and ends
        ' at 40.5 + 20 = 60.5, where net goods starts.
        pred_YRectTotSconto = pred_posYDettagliFinale + 20
        pred_WidthTotSconto = 20
        pred_HeightTotSconto = 10

        ''Rect netto merce
        pred_xRectNettoMerce = 60.5
        pred_YRectNettoMerce = pred_posYDettagliFinale + 20
        pred_WidthNettoMerce = 30
        pred_HeightNettoMerce = 10

        ''Rect totale imponibile
        pred_xRectTotImponibile = 115.5
        ' The taxable amount box runs 115.5 + 47 = 162.5, ending where the tax total box and the
        ' document total box begin.
        pred_YRectTotImponibile = pred_posYDettagliFinale + 20
        pred_WidthTotImponibile = 47
        pred_HeightTotImponibile = 10


        '' Rect totale imposta
        pred_xRectTotImposta = 162.5
        pred_YRectTotImposta = pred_posYDettagliFinale + 20
        pred_WidthTotImposta = 40
        pred_HeightTotImposta = 10

        '' Rect totale documento
        pred_xRectTotDoc = 162.5
        ' The document total sits one row below the tax total, in the same column: 220 + 40 = 260.
        pred_YRectTotDoc = pred_posYDettagliFinale + 40
        pred_WidthTotDoc = 40
        pred_HeightTotDoc = 10

        'note
        pred_xRectNote = 7.62
        ' Notes at y 220 + 60 = 280. The width 154.88 equals 162.5 − 7.62, so the box ends where
        ' the total column begins.
        pred_YRectNote = pred_posYDettagliFinale + 60
        pred_WidthNote = 154.88
        pred_HeightNote = 10

        pred_xRectCodIvaRiep = 7.62
        ' The VAT summary boxes sit at y 220 + 35 = 255, each 30 tall. Their x values 7.62, 28, 68
        ' and 82 lay them out side by side across the left part of the page.
        pred_YRectCodIvaRiep = pred_posYDettagliFinale + 35
        pred_WidthCodIvaRiep = 20
        pred_HeightCodIvaRiep = 30

        pred_xRectImponibileIvaRiep = 28
        pred_YRectImponibileIvaRiep = pred_posYDettagliFinale + 35
        pred_WidthImponibileIvaRiep = 40
        pred_HeightImponibileIvaRiep = 30

        pred_xRectAliqIvaRiep = 68
        pred_YRectAliqIvaRiep = pred_posYDettagliFinale + 35
        pred_WidthAliqIvaRiep = 15
        pred_HeightAliqIvaRiep = 30

        pred_xRectImpostaIvaRiep = 82
        pred_YRectImpostaIvaRiep = pred_posYDettagliFinale + 35
        pred_WidthImpostaIvaRiep = 75
        pred_HeightImpostaIvaRiep = 30

        ' The top margin offset defaults to zero.
        pred_Y_IncrMargineSuper = 0

        ' Matching is against the exact strings below, so callers must pass the same spelling they
        ' use for the element name in _XPosColStampa.
        Select Case nomeColonna
            Case "xCodArt"
                PosPredefXCol_Stampa = pred_xCodArt
            Case "xDescr"
                PosPredefXCol_Stampa = pred_xDescr
            Case "xUm"
                PosPredefXCol_Stampa = pred_xUm
            Case "xQta"
                PosPredefXCol_Stampa = pred_xQta
            Case "xPrezzo"
                PosPredefXCol_Stampa = pred_xPrezzo
            Case "xSconto"
                PosPredefXCol_Stampa = pred_xSconto
            Case "xImporto"
                PosPredefXCol_Stampa = pred_xImporto
            Case "xCodIva"
                PosPredefXCol_Stampa = pred_xCodIva
            Case "xLineaVertDx"
                PosPredefXCol_Stampa = pred_xLineaVertDx
            Case "posYDettagli"
                PosPredefXCol_Stampa = pred_posYDettagli
            Case "posYDettagliFinale"
                PosPredefXCol_Stampa = pred_posYDettagliFinale
            Case "xLogo"
                PosPredefXCol_Stampa = pred_xLogo
            Case "YLogo"
                PosPredefXCol_Stampa = pred_YLogo
            Case "HeightLogo"
                PosPredefXCol_Stampa = pred_HeightLogo
            Case "WidthLogo"
                PosPredefXCol_Stampa = pred_WidthLogo
            Case "xRectTopDestinatario"
                PosPredefXCol_Stampa = pred_xRectTopDestinatario
            Case "YRectTopDestinatario"
                PosPredefXCol_Stampa = pred_YRectTopDestinatario
            Case "WidthTopDestinatario"
                PosPredefXCol_Stampa = pred_WidthTopDestinatario
            Case "HeightTopDestinatario"
                PosPredefXCol_Stampa = pred_HeightTopDestinatario
            Case "xRectTipoDoc"
                PosPredefXCol_Stampa = pred_xRectTipoDoc
            Case "YRectTipoDoc"
                PosPredefXCol_Stampa = pred_YRectTipoDoc
            Case "WidthTipoDoc"
                PosPredefXCol_Stampa = pred_WidthTipoDoc
            Case "HeightTipoDoc"
                PosPredefXCol_Stampa = pred_HeightTipoDoc
            Case "xRectNumDoc"
                PosPredefXCol_Stampa = pred_xRectNumDoc
            Case "YRectNumDoc"
                PosPredefXCol_Stampa = pred_YRectNumDoc
            Case "WidthNumDoc"
                PosPredefXCol_Stampa = pred_WidthNumDoc
            Case "HeightNumDoc"
                PosPredefXCol_Stampa = pred_HeightNumDoc
            Case "xRectDataDoc"
                PosPredefXCol_Stampa = pred_xRectDataDoc
            Case "YRectDataDoc"
                PosPredefXCol_Stampa = pred_YRectDataDoc
            Case "WidthDataDoc"
                PosPredefXCol_Stampa = pred_WidthDataDoc
            Case "HeightDataDoc"
                PosPredefXCol_Stampa = pred_HeightDataDoc
            Case "xRectCodCliente"
                PosPredefXCol_Stampa = pred_xRectCodCliente
            Case "YRectCodCliente"
                PosPredefXCol_Stampa = pred_YRectCodCliente
            Case "WidthCodCliente"
                PosPredefXCol_Stampa = pred_WidthCodCliente
            Case "HeightCodCliente"
                PosPredefXCol_Stampa = pred_HeightCodCliente
            Case "xRectPiva"
                PosPredefXCol_Stampa = pred_xRectPiva
            Case "YRectPiva"
                PosPredefXCol_Stampa = pred_YRectPiva
            Case "WidthPiva"
                PosPredefXCol_Stampa = pred_WidthPiva
            Case "HeightPiva"
                PosPredefXCol_Stampa = pred_HeightPiva
            Case "xRectCodFisc"
                PosPredefXCol_Stampa = pred_xRectCodFisc
            Case "YRectCodFisc"
                PosPredefXCol_Stampa = pred_YRectCodFisc
            Case "WidthCodFisc"
                PosPredefXCol_Stampa = pred_WidthCodFisc
            Case "HeightCodFisc"
                PosPredefXCol_Stampa = pred_HeightCodFisc
            Case "xRectNPagina"
                PosPredefXCol_Stampa = pred_xRectNPagina
            Case "YRectNPagina"
                PosPredefXCol_Stampa = pred_YRectNPagina
            Case "WidthNPagina"
                PosPredefXCol_Stampa = pred_WidthNPagina
            Case "HeightNPagina"
                PosPredefXCol_Stampa = pred_HeightNPagina
            Case "xRectDescrPag"
                PosPredefXCol_Stampa = pred_xRectDescrPag
            Case "YRectDescrPag"
                PosPredefXCol_Stampa = pred_YRectDescrPag
            Case "WidthDescrPag"
                PosPredefXCol_Stampa = pred_WidthDescrPag
            Case "HeightDescrPag"
                PosPredefXCol_Stampa = pred_HeightDescrPag
            Case "xRectBanca"
                PosPredefXCol_Stampa = pred_xRectBanca
            Case "YRectBanca"
                PosPredefXCol_Stampa = pred_YRectBanca
            Case "WidthBanca"
                PosPredefXCol_Stampa = pred_WidthBanca
            Case "HeightBanca"
                PosPredefXCol_Stampa = pred_HeightBanca
            Case "xRectTotMerce"
                PosPredefXCol_Stampa = pred_xRectTotMerce
            Case "YRectTotMerce"
                PosPredefXCol_Stampa = pred_YRectTotMerce
            Case "WidthTotMerce"
                PosPredefXCol_Stampa = pred_WidthTotMerce
            Case "HeightTotMerce"
                PosPredefXCol_Stampa = pred_HeightTotMerce
            Case "xRectTotSconto"
                PosPredefXCol_Stampa = pred_xRectTotSconto
            Case "YRectTotSconto"
                PosPredefXCol_Stampa = pred_YRectTotSconto
            Case "WidthTotSconto"
                PosPredefXCol_Stampa = pred_WidthTotSconto
            Case "HeightTotSconto"
                PosPredefXCol_Stampa = pred_HeightTotSconto
            Case "xRectNettoMerce"
                PosPredefXCol_Stampa = pred_xRectNettoMerce
            Case "YRectNettoMerce"
                PosPredefXCol_Stampa = pred_YRectNettoMerce
            Case "WidthNettoMerce"
                PosPredefXCol_Stampa = pred_WidthNettoMerce
            Case "HeightNettoMerce"
                PosPredefXCol_Stampa = pred_HeightNettoMerce
            Case "xRectTotImponibile"
                PosPredefXCol_Stampa = pred_xRectTotImponibile
            Case "YRectTotImponibile"
                PosPredefXCol_Stampa = pred_YRectTotImponibile
            Case "WidthTotImponibile"
                PosPredefXCol_Stampa = pred_WidthTotImponibile
            Case "HeightTotImponibile"
                PosPredefXCol_Stampa = pred_HeightTotImponibile
            Case "xRectTotImposta"
                PosPredefXCol_Stampa = pred_xRectTotImposta
            Case "YRectTotImposta"
                PosPredefXCol_Stampa = pred_YRectTotImposta
            Case "WidthTotImposta"
                PosPredefXCol_Stampa = pred_WidthTotImposta
            Case "HeightTotImposta"
                PosPredefXCol_Stampa = pred_HeightTotImposta
            Case "xRectTotDoc"
                PosPredefXCol_Stampa = pred_xRectTotDoc
            Case "YRectTotDoc"
                PosPredefXCol_Stampa = pred_YRectTotDoc
            Case "WidthTotDoc"
                PosPredefXCol_Stampa = pred_WidthTotDoc
            Case "HeightTotDoc"
                PosPredefXCol_Stampa = pred_HeightTotDoc
            Case "xRectNote"
                PosPredefXCol_Stampa = pred_xRectNote
            Case "YRectNote"
                PosPredefXCol_Stampa = pred_YRectNote
            Case "WidthNote"
                PosPredefXCol_Stampa = pred_WidthNote
            Case "HeightNote"
                PosPredefXCol_Stampa = pred_HeightNote
            Case "xRectCodIvaRiep"
                PosPredefXCol_Stampa = pred_xRectCodIvaRiep
            Case "YRectCodIvaRiep"
                PosPredefXCol_Stampa = pred_YRectCodIvaRiep
            Case "WidthCodIvaRiep"
                PosPredefXCol_Stampa = pred_WidthCodIvaRiep
            Case "HeightCodIvaRiep"
                PosPredefXCol_Stampa = pred_HeightCodIvaRiep
            Case "xRectImponibileIvaRiep"
                PosPredefXCol_Stampa = pred_xRectImponibileIvaRiep
            Case "YRectImponibileIvaRiep"
                PosPredefXCol_Stampa = pred_YRectImponibileIvaRiep
            Case "WidthImponibileIvaRiep"
                PosPredefXCol_Stampa = pred_WidthImponibileIvaRiep
            Case "HeightImponibileIvaRiep"
                PosPredefXCol_Stampa = pred_HeightImponibileIvaRiep
            Case "xRectAliqIvaRiep"
                PosPredefXCol_Stampa = pred_xRectAliqIvaRiep
            Case "YRectAliqIvaRiep"
                PosPredefXCol_Stampa = pred_YRectAliqIvaRiep
            Case "WidthAliqIvaRiep"
                PosPredefXCol_Stampa = pred_WidthAliqIvaRiep
            Case "HeightAliqIvaRiep"
                PosPredefXCol_Stampa = pred_HeightAliqIvaRiep
            Case "xRectImpostaIvaRiep"
                PosPredefXCol_Stampa = pred_xRectImpostaIvaRiep
            Case "YRectImpostaIvaRiep"
                PosPredefXCol_Stampa = pred_YRectImpostaIvaRiep
            Case "WidthImpostaIvaRiep"
                PosPredefXCol_Stampa = pred_WidthImpostaIvaRiep
            Case "HeightImpostaIvaRiep"
                PosPredefXCol_Stampa = pred_HeightImpostaIvaRiep
            ' Y_IncrMargineSuper is returned as 0, so a file that lacks it gets "0" stored on
            ' first read.
            Case "Y_IncrMargineSuper"
                PosPredefXCol_Stampa = pred_Y_IncrMargineSuper
        End Select
    End Function


    ''' <summary>
    ''' Writes any numeric layout value back under its element name, taking the name first and the
    ''' value second. The Single is stored as text in the current culture's format, matching how
    ''' _XPosColStampa reads it.
    ''' </summary>
    Public Sub _Agg_XPosColStampa(ByVal nomeColonna As String, ByVal posx As Single)
        myXmlConfig.Load(pathCartellaConfig() + ConfigXmlFileStampe)

        Dim MyNode, MyChildNode, MyNextNode As XmlNode

        MyNode = myXmlConfig.DocumentElement

        For Each MyChildNode In MyNode.ChildNodes
            For Each MyNextNode In MyChildNode.ChildNodes
                If MyNextNode.Name = nomeColonna Then
                    MyNextNode.InnerText = posx
                End If
            Next MyNextNode
            myXmlConfig.Save(pathCartellaConfig() + ConfigXmlFileStampe)
        Next
    End Sub

    'Numero Righe da stampare in Stampa Documenti
    Public Function _ValParamIntegerPerStampa(ByVal nomeParam As String) As Integer
        ' Integer print parameter by name, such as nRighePerStampa. A missing element takes its
        ' default from valDefaultParamIntPerStampa and is saved at once.
        VerificaEsistenzaFileConfigStampe()
        myXmlConfig.Load(pathCartellaConfig() + ConfigXmlFileStampe)

        Dim MyNode, MyChildNode, MyNextNode As XmlNode

        MyNode = myXmlConfig.DocumentElement

        For Each MyChildNode In MyNode.ChildNodes
            If VerificaEsistenzaNodo(MyChildNode, nomeParam) = False Then
                ' aggiunge nodeo se non esiste
                Dim percorsonecfg As String = pathCartellaConfig() + ConfigXmlFileStampe
                Dim oNode As XmlNode
                oNode = myXmlConfig.CreateNode(XmlNodeType.Element, nomeParam, "")
                ' An Integer assigned to InnerText is stored as digits. A name not known to
                ' valDefaultParamIntPerStampa gets "0".
                oNode.InnerText = valDefaultParamIntPerStampa(nomeParam)
                MyChildNode.AppendChild(oNode)   ' append it to document as a child
                myXmlConfig.Save(percorsonecfg)
            End If
            For Each MyNextNode In MyChildNode.ChildNodes
                If MyNextNode.Name = nomeParam Then
                    ' String-to-Integer conversion. Text that is not a number throws
                    ' InvalidCastException, and with no match the result is 0.
                    _ValParamIntegerPerStampa = MyNextNode.InnerText
                End If
            Next MyNextNode
        Next
    End Function

    ''' <summary>
    ''' Defaults for integer parameters. Only nRighePerStampa is listed, with 24; any other name
    ''' falls through and returns 0, the Integer default.
    ''' </summary>
    Public Function valDefaultParamIntPerStampa(ByVal nomeParam As String) As Integer
        Dim nRighePerStampa As Integer = 24

        Select Case nomeParam
            Case "nRighePerStampa"
                valDefaultParamIntPerStampa = nRighePerStampa
        End Select
    End Function

    ''' <summary>
    ''' Despite the argument's name, it stores whatever integer it is given under nomeParam, and it
    ''' changes only an element that already exists.
    ''' </summary>
    Public Sub _Agg_ValParamIntegerPerStampa(ByVal nomeParam As String, ByVal intnRighePerStampa As Integer)
        myXmlConfig.Load(pathCartellaConfig() + ConfigXmlFileStampe)

        Dim MyNode, MyChildNode, MyNextNode As XmlNode

        MyNode = myXmlConfig.DocumentElement

        For Each MyChildNode In MyNode.ChildNodes
            For Each MyNextNode In MyChildNode.ChildNodes
                If MyNextNode.Name = nomeParam Then
                    MyNextNode.InnerText = intnRighePerStampa
                End If
            Next MyNextNode
            myXmlConfig.Save(pathCartellaConfig() + ConfigXmlFileStampe)
        Next
    End Sub

    ''' <summary>
    ''' Visibility flag for a named print object, defaulting to True. No prefix is added to
    ''' _nomeOggetto, so it must differ from every other element name in the block, or both methods
    ''' would read and write that other setting.
    ''' </summary>
    Public Function _visOggettoInStampa(ByVal _nomeOggetto As String) As Boolean
        VerificaEsistenzaFileConfigStampe()
        myXmlConfig.Load(pathCartellaConfig() + ConfigXmlFileStampe)

        Dim MyNode, MyChildNode, MyNextNode As XmlNode

        MyNode = myXmlConfig.DocumentElement

        For Each MyChildNode In MyNode.ChildNodes
            If VerificaEsistenzaNodo(MyChildNode, _nomeOggetto) = False Then
                ' aggiunge nodeo se non esiste
                Dim percorsonecfg As String = pathCartellaConfig() + ConfigXmlFileStampe
                Dim oNode As XmlNode
                oNode = myXmlConfig.CreateNode(XmlNodeType.Element, _nomeOggetto, "")
                oNode.InnerText = "True"
                MyChildNode.AppendChild(oNode)   ' append it to document as a child
                myXmlConfig.Save(percorsonecfg)
            End If
            For Each MyNextNode In MyChildNode.ChildNodes
                If MyNextNode.Name = _nomeOggetto Then
                    ' Converted to Boolean on return; a hidden object reads False only if "False",
                    ' or an equivalent, was saved.
                    _visOggettoInStampa = MyNextNode.InnerText
                End If
            Next MyNextNode
        Next
    End Function

    ''' <summary>
    ''' Stores the flag as "True" or "False" under the object name, but only when the element is
    ''' already present.
    ''' </summary>
    Public Sub _Agg_visOggettoInStampa(ByVal _nomeOggetto As String, bitMostra As Boolean)
        myXmlConfig.Load(pathCartellaConfig() + ConfigXmlFileStampe)

        Dim MyNode, MyChildNode, MyNextNode As XmlNode

        MyNode = myXmlConfig.DocumentElement

        For Each MyChildNode In MyNode.ChildNodes
            For Each MyNextNode In MyChildNode.ChildNodes
                If MyNextNode.Name = _nomeOggetto Then
                    MyNextNode.InnerText = bitMostra
                End If
            Next MyNextNode
            myXmlConfig.Save(pathCartellaConfig() + ConfigXmlFileStampe)
        Next
    End Sub

    ''' <summary>
    ''' Font size per text type, stored under DimFont_ followed by strTipo. A missing element is
    ''' added with "9", which converts to 9.0 when read as Single.
    ''' </summary>
    Public Function _DimFontPrint(ByVal strTipo As String) As Single
        VerificaEsistenzaFileConfigStampe()
        myXmlConfig.Load(pathCartellaConfig() + ConfigXmlFileStampe)

        Dim MyNode, MyChildNode, MyNextNode As XmlNode

        MyNode = myXmlConfig.DocumentElement

        For Each MyChildNode In MyNode.ChildNodes
            If VerificaEsistenzaNodo(MyChildNode, "DimFont_" + strTipo) = False Then
                ' aggiunge nodeo se non esiste
                Dim percorsonecfg As String = pathCartellaConfig() + ConfigXmlFileStampe
                Dim oNode As XmlNode
                oNode = myXmlConfig.CreateNode(XmlNodeType.Element, "DimFont_" + strTipo, "")
                oNode.InnerText = "9"
                MyChildNode.AppendChild(oNode)   ' append it to document as a child
                myXmlConfig.Save(percorsonecfg)
            End If
            For Each MyNextNode In MyChildNode.ChildNodes
                If MyNextNode.Name = "DimFont_" + strTipo Then
                    ' String-to-Single conversion under the current culture, the same way
                    ' _XPosColStampa converts.
                    _DimFontPrint = MyNextNode.InnerText
                End If
            Next MyNextNode
        Next
    End Function


    ''' <summary>
    ''' Takes the size first and the type second, the reverse of most setters here, and prefixes the
    ''' type with DimFont_ as the getter does.
    ''' </summary>
    Public Sub _AggDimFontPrint(ByVal DimFont As Single, ByVal nomeParam As String)
        myXmlConfig.Load(pathCartellaConfig() + ConfigXmlFileStampe)

        Dim MyNode, MyChildNode, MyNextNode As XmlNode

        MyNode = myXmlConfig.DocumentElement

        For Each MyChildNode In MyNode.ChildNodes
            For Each MyNextNode In MyChildNode.ChildNodes
                If MyNextNode.Name = "DimFont_" + nomeParam Then
                    MyNextNode.InnerText = DimFont
                End If
            Next MyNextNode
            myXmlConfig.Save(pathCartellaConfig() + ConfigXmlFileStampe)
        Next
    End Sub

    ''' <summary>
    ''' Font family per object, stored under NomeFont_ followed by the object name. It defaults to
    ''' "Arial" and is returned trimmed.
    ''' </summary>
    Public Function _NomeFontCaratterePrint(ByVal strNOmeOggetto As String) As String
        VerificaEsistenzaFileConfigStampe()
        myXmlConfig.Load(pathCartellaConfig() + ConfigXmlFileStampe)

        Dim MyNode, MyChildNode, MyNextNode As XmlNode

        MyNode = myXmlConfig.DocumentElement

        For Each MyChildNode In MyNode.ChildNodes
            If VerificaEsistenzaNodo(MyChildNode, "NomeFont_" + strNOmeOggetto) = False Then
                ' aggiunge nodeo se non esiste
                Dim percorsonecfg As String = pathCartellaConfig() + ConfigXmlFileStampe
                Dim oNode As XmlNode
                oNode = myXmlConfig.CreateNode(XmlNodeType.Element, "NomeFont_" + strNOmeOggetto, "")
                oNode.InnerText = "Arial"
                MyChildNode.AppendChild(oNode)   ' append it to document as a child
                myXmlConfig.Save(percorsonecfg)
            End If
            For Each MyNextNode In MyChildNode.ChildNodes
                If MyNextNode.Name = "NomeFont_" + strNOmeOggetto Then
                    _NomeFontCaratterePrint = Trim(MyNextNode.InnerText)
                End If
            Next MyNextNode
        Next
    End Function

    ''' <summary>
    ''' The font name comes first and the object name second. The name is trimmed before it is
    ''' stored.
    ''' </summary>
    Public Sub _AggiornaNomeFontPrint(ByVal strNOmeFOnt As String, ByVal strNOmeOggetto As String)
        myXmlConfig.Load(pathCartellaConfig() + ConfigXmlFileStampe)

        Dim MyNode, MyChildNode, MyNextNode As XmlNode

        MyNode = myXmlConfig.DocumentElement

        For Each MyChildNode In MyNode.ChildNodes
            For Each MyNextNode In MyChildNode.ChildNodes
                If MyNextNode.Name = "NomeFont_" + strNOmeOggetto Then
                    MyNextNode.InnerText = Trim(strNOmeFOnt)
                End If
            Next MyNextNode
            myXmlConfig.Save(pathCartellaConfig() + ConfigXmlFileStampe)
        Next
    End Sub

    ''' <summary>
    ''' Font style per object, stored under StyleFont_ followed by the object name. It defaults to
    ''' "Regular" and is returned trimmed as plain text.
    ''' </summary>
    Public Function _StyleFontPrint(ByVal strNomeOggetto As String) As String
        VerificaEsistenzaFileConfigStampe()
        myXmlConfig.Load(pathCartellaConfig() + ConfigXmlFileStampe)

        Dim MyNode, MyChildNode, MyNextNode As XmlNode

        MyNode = myXmlConfig.DocumentElement

        For Each MyChildNode In MyNode.ChildNodes
            If VerificaEsistenzaNodo(MyChildNode, "StyleFont_" + strNomeOggetto) = False Then
                ' aggiunge nodeo se non esiste
                Dim percorsonecfg As String = pathCartellaConfig() + ConfigXmlFileStampe
                Dim oNode As XmlNode
                oNode = myXmlConfig.CreateNode(XmlNodeType.Element, "StyleFont_" + strNomeOggetto, "")
                oNode.InnerText = "Regular"
                MyChildNode.AppendChild(oNode)   ' append it to document as a child
                myXmlConfig.Save(percorsonecfg)
            End If
            For Each MyNextNode In MyChildNode.ChildNodes
                If MyNextNode.Name = "StyleFont_" + strNomeOggetto Then
                    _StyleFontPrint = Trim(MyNextNode.InnerText)
                End If
            Next MyNextNode
        Next
    End Function

    ''' <summary>
    ''' The style text comes first and the object name second. The style is trimmed and stored as
    ''' given, with no check of its value.
    ''' </summary>
    Public Sub _AggiornaStyleFontPrint(ByVal strStyleFont As String, ByVal strNomeOggetto As String)
        myXmlConfig.Load(pathCartellaConfig() + ConfigXmlFileStampe)

        Dim MyNode, MyChildNode, MyNextNode As XmlNode

        MyNode = myXmlConfig.DocumentElement

        For Each MyChildNode In MyNode.ChildNodes
            For Each MyNextNode In MyChildNode.ChildNodes
                If MyNextNode.Name = "StyleFont_" + strNomeOggetto Then
                    MyNextNode.InnerText = Trim(strStyleFont)
                End If
            Next MyNextNode
            myXmlConfig.Save(pathCartellaConfig() + ConfigXmlFileStampe)
        Next
    End Sub

End Module
