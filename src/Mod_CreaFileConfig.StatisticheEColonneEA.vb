Imports System.Xml
Imports System.Security.Cryptography
Imports System.Management
Imports System.Web

Partial Module Mod_CreaFileConfig




    'QUESTI FILE SERVONO PER LE STATISTICHE
#Region " StampaEtichetta "
    'Di default è settato a False
    Function _AbilitaInStatistiche() As Boolean
        ' Runs before the load, so the reader handles a missing settings file through
        ' VerificaEsistenzaFileConfig. The writers never call it.
        VerificaEsistenzaFileConfig()

        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        ' Stays False, the Boolean default, when no section ends up holding a
        ' StatistichePan_ContiExtra element, for example when the root has no children at all.
        Dim ConfigValore As Boolean
        Dim nodo, unnodo As System.Xml.XmlNode
        nodo = myXmlConfig.DocumentElement
        ' nodo starts as the root, and For Each evaluates nodo.ChildNodes once before rebinding
        ' nodo to each direct child. Every section under the root is therefore visited, never the
        ' root itself.
        For Each nodo In nodo.ChildNodes
            'Qui creo il nodo se non esiste 
            If VerificaEsistenzaNodo(nodo, "StatistichePan_ContiExtra") = False Then
                'se il nodo non esiste lo creo
                Dim path As String = pathCartellaConfig() & ConfigXmlFile
                ' The new element is appended to the current section, not to the root, so the
                ' collection driving the outer loop does not change. With two sections both
                ' lacking the entry, each gets its own copy.
                Dim child As XmlNode = myXmlConfig.CreateNode(XmlNodeType.Element, "StatistichePan_ContiExtra", "")
                child.InnerText = "False"
                nodo.AppendChild(child)
                ' Saving right after the append persists the default even if the later CBool
                ' throws. With two sections lacking the entry, the file is written twice.
                SalvaConfigGeneraleSicuro(myXmlConfig, path)
            End If

            ' The scan runs after the possible append, so a newly created entry is read back. A
            ' section without the entry gains
            ' <StatistichePan_ContiExtra>False</StatistichePan_ContiExtra>, and the scan then
            ' yields CBool("False") = False.
            For Each unnodo In nodo.ChildNodes
                If unnodo.Name = "StatistichePan_ContiExtra" Then
                    ' CBool raises InvalidCastException on text that is neither a boolean nor a
                    ' number, such as empty text. When several sections match, the last match in
                    ' document order decides the result.
                    ConfigValore = CBool(unnodo.InnerText)
                End If

            Next
        Next
        Return ConfigValore
    End Function
    ''' <summary>
    ''' Only updates entries that already exist. A section to which the reader never added
    ''' StatistichePan_ContiExtra is left without it, so the new value is not stored there.
    ''' </summary>
    Sub _Agg_AbilitaInStatistiche(ByVal bitValore As Boolean)
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Dim nodo, unnodo As System.Xml.XmlNode
        nodo = myXmlConfig.DocumentElement
        For Each nodo In nodo.ChildNodes
            For Each unnodo In nodo.ChildNodes
                If unnodo.Name = "StatistichePan_ContiExtra" Then
                    ' CStr(True) gives "True", which is the same text form the reader writes as a
                    ' default and parses back with CBool.
                    unnodo.InnerText = CStr(bitValore)
                End If
            Next
            ' This save sits inside the outer loop, so the file is written once per root child.
            ' Three sections mean three saves, with the last save holding every change. A root
            ' with no children means no save at all.
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next
    End Sub
#End Region

#Region " EliminaArticolo "
    'Di default è settato a False
    Function _MostraIDArticoloInEA() As Boolean
        ' Same read-or-create flow as the statistics reader, applied to the IDArticolo entry of
        ' each section.
        VerificaEsistenzaFileConfig()
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Dim ConfigValore As Boolean
        Dim nodo, unnodo As System.Xml.XmlNode
        nodo = myXmlConfig.DocumentElement
        For Each nodo In nodo.ChildNodes
            'Qui creo il nodo se non esiste 
            If VerificaEsistenzaNodo(nodo, "IDArticolo") = False Then
                'se il nodo non esiste lo creo
                Dim path As String = pathCartellaConfig() & ConfigXmlFile
                ' IDArticolo and StatistichePan_ContiExtra are the only entries here created with
                ' the default "False". The remaining entries in this module are created with
                ' "True".
                Dim child As XmlNode = myXmlConfig.CreateNode(XmlNodeType.Element, "IDArticolo", "")
                child.InnerText = "False"
                nodo.AppendChild(child)
                SalvaConfigGeneraleSicuro(myXmlConfig, path)
            End If

            For Each unnodo In nodo.ChildNodes
                If unnodo.Name = "IDArticolo" Then
                    ' Example: a section already holding <IDArticolo>True</IDArticolo> is not
                    ' modified or saved, and the function returns True.
                    ConfigValore = CBool(unnodo.InnerText)
                End If

            Next
        Next
        Return ConfigValore
    End Function
    ''' <summary>
    ''' Sets every IDArticolo element found directly under any root child. Deeper descendants with
    ''' that name are not reached, because only two levels are scanned.
    ''' </summary>
    Sub _Agg_MostraIDArticoloInEA(ByVal bitIMposta As Boolean)
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Dim nodo, unnodo As System.Xml.XmlNode
        nodo = myXmlConfig.DocumentElement
        For Each nodo In nodo.ChildNodes
            For Each unnodo In nodo.ChildNodes
                If unnodo.Name = "IDArticolo" Then
                    unnodo.InnerText = CStr(bitIMposta)
                End If
            Next
            ' Like the other writers, this saves after each section rather than once at the end.
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next
    End Sub

    'codice articolo sostituito
    Function _MostraCodiceArtSostituitoInEA() As Boolean
        ' The created default is "True", so the first call on a section lacking
        ' CodiceArtSostituito returns True. It still returns False if the root has no child
        ' sections, since nothing is then created or read.
        VerificaEsistenzaFileConfig()
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Dim ConfigValore As Boolean
        Dim nodo, unnodo As System.Xml.XmlNode
        nodo = myXmlConfig.DocumentElement
        For Each nodo In nodo.ChildNodes
            'Qui creo il nodo se non esiste 
            If VerificaEsistenzaNodo(nodo, "CodiceArtSostituito") = False Then
                'se il nodo non esiste lo creo
                Dim path As String = pathCartellaConfig() & ConfigXmlFile
                Dim child As XmlNode = myXmlConfig.CreateNode(XmlNodeType.Element, "CodiceArtSostituito", "")
                ' This default differs from IDArticolo's. Changing it affects only files that do
                ' not yet contain the entry.
                child.InnerText = "True"
                nodo.AppendChild(child)
                SalvaConfigGeneraleSicuro(myXmlConfig, path)
            End If

            For Each unnodo In nodo.ChildNodes
                If unnodo.Name = "CodiceArtSostituito" Then
                    ' Name matching uses XmlNode.Name, which is case-sensitive and includes any
                    ' prefix, so only elements named exactly CodiceArtSostituito are read.
                    ConfigValore = CBool(unnodo.InnerText)
                End If

            Next
        Next
        Return ConfigValore
    End Function
    ''' <summary>
    ''' Pairs with _MostraCodiceArtSostituitoInEA. Calling the reader first guarantees every section
    ''' has the entry for this writer to update.
    ''' </summary>
    Sub _Agg_MostraCodiceArtSostituitoInEA(ByVal bitIMposta As Boolean)
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Dim nodo, unnodo As System.Xml.XmlNode
        nodo = myXmlConfig.DocumentElement
        For Each nodo In nodo.ChildNodes
            For Each unnodo In nodo.ChildNodes
                If unnodo.Name = "CodiceArtSostituito" Then
                    unnodo.InnerText = CStr(bitIMposta)
                End If
            Next
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next
    End Sub

    'codice multiplo
    Function _MostraCodiceMultiploInEA() As Boolean
        ' Handles CodiceMultiplo in the same way, creating it with "True" where it is missing.
        VerificaEsistenzaFileConfig()
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Dim ConfigValore As Boolean
        Dim nodo, unnodo As System.Xml.XmlNode
        nodo = myXmlConfig.DocumentElement
        For Each nodo In nodo.ChildNodes
            'Qui creo il nodo se non esiste 
            If VerificaEsistenzaNodo(nodo, "CodiceMultiplo") = False Then
                'se il nodo non esiste lo creo
                Dim path As String = pathCartellaConfig() & ConfigXmlFile
                Dim child As XmlNode = myXmlConfig.CreateNode(XmlNodeType.Element, "CodiceMultiplo", "")
                ' After this append and save, the scan below finds the new node, and CBool("True")
                ' makes the function return True.
                child.InnerText = "True"
                nodo.AppendChild(child)
                SalvaConfigGeneraleSicuro(myXmlConfig, path)
            End If

            For Each unnodo In nodo.ChildNodes
                If unnodo.Name = "CodiceMultiplo" Then
                    ' A hand-edited value such as "yes" makes CBool throw here, and no default
                    ' replaces the existing text.
                    ConfigValore = CBool(unnodo.InnerText)
                End If

            Next
        Next
        Return ConfigValore
    End Function
    ''' <summary>
    ''' Writes "True" or "False" into each existing CodiceMultiplo element, then saves once per
    ''' section.
    ''' </summary>
    Sub _Agg_MostraCodiceMultiploInEA(ByVal bitIMposta As Boolean)
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Dim nodo, unnodo As System.Xml.XmlNode
        nodo = myXmlConfig.DocumentElement
        For Each nodo In nodo.ChildNodes
            For Each unnodo In nodo.ChildNodes
                If unnodo.Name = "CodiceMultiplo" Then
                    unnodo.InnerText = CStr(bitIMposta)
                End If
            Next
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next
    End Sub

    ''' <summary>
    ''' Reads the lowercase "categoria" entry. An element spelled "Categoria" would not match, so
    ''' the reader would add a second, lowercase element next to it.
    ''' </summary>
    Function _MostracategoriaInEA() As Boolean
        VerificaEsistenzaFileConfig()
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Dim ConfigValore As Boolean
        Dim nodo, unnodo As System.Xml.XmlNode
        nodo = myXmlConfig.DocumentElement
        For Each nodo In nodo.ChildNodes
            'Qui creo il nodo se non esiste 
            If VerificaEsistenzaNodo(nodo, "categoria") = False Then
                'se il nodo non esiste lo creo
                Dim path As String = pathCartellaConfig() & ConfigXmlFile
                Dim child As XmlNode = myXmlConfig.CreateNode(XmlNodeType.Element, "categoria", "")
                ' Missing "categoria" entries are created as "True".
                child.InnerText = "True"
                nodo.AppendChild(child)
                SalvaConfigGeneraleSicuro(myXmlConfig, path)
            End If

            For Each unnodo In nodo.ChildNodes
                If unnodo.Name = "categoria" Then
                    ' When a section holds duplicate categoria elements, the one appearing last is
                    ' the one returned.
                    ConfigValore = CBool(unnodo.InnerText)
                End If

            Next
        Next
        Return ConfigValore
    End Function
    ''' <summary>
    ''' Updates every matching categoria element, including duplicates, so all of them carry the
    ''' same value after the call.
    ''' </summary>
    Sub _Agg_MostracategoriaInEA(ByVal bitIMposta As Boolean)
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Dim nodo, unnodo As System.Xml.XmlNode
        nodo = myXmlConfig.DocumentElement
        For Each nodo In nodo.ChildNodes
            For Each unnodo In nodo.ChildNodes
                If unnodo.Name = "categoria" Then
                    unnodo.InnerText = CStr(bitIMposta)
                End If
            Next
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next
    End Sub

    ''' <summary>
    ''' Barcode entry: read from each section, created with "True" if absent, then returned.
    ''' </summary>
    Function _MostraBarcodeInEA() As Boolean
        VerificaEsistenzaFileConfig()
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Dim ConfigValore As Boolean
        Dim nodo, unnodo As System.Xml.XmlNode
        nodo = myXmlConfig.DocumentElement
        For Each nodo In nodo.ChildNodes
            'Qui creo il nodo se non esiste 
            If VerificaEsistenzaNodo(nodo, "Barcode") = False Then
                'se il nodo non esiste lo creo
                Dim path As String = pathCartellaConfig() & ConfigXmlFile
                Dim child As XmlNode = myXmlConfig.CreateNode(XmlNodeType.Element, "Barcode", "")
                ' Default "True" applies only when the element is absent. An existing empty
                ' <Barcode/> element is kept, and CBool then throws on its empty text.
                child.InnerText = "True"
                nodo.AppendChild(child)
                SalvaConfigGeneraleSicuro(myXmlConfig, path)
            End If

            For Each unnodo In nodo.ChildNodes
                If unnodo.Name = "Barcode" Then
                    ' The outer loop keeps going after a match, so a later section's Barcode value
                    ' overwrites an earlier one's.
                    ConfigValore = CBool(unnodo.InnerText)
                End If

            Next
        Next
        Return ConfigValore
    End Function
    ''' <summary>
    ''' Does not create Barcode where it is missing. Run _MostraBarcodeInEA at least once first if
    ''' the value must be stored in every section.
    ''' </summary>
    Sub _Agg_MostraBarcodeInEA(ByVal bitIMposta As Boolean)
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Dim nodo, unnodo As System.Xml.XmlNode
        nodo = myXmlConfig.DocumentElement
        For Each nodo In nodo.ChildNodes
            For Each unnodo In nodo.ChildNodes
                If unnodo.Name = "Barcode" Then
                    unnodo.InnerText = CStr(bitIMposta)
                End If
            Next
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next
    End Sub

    ''' <summary>
    ''' PrezzoFornitore entry, created with "True" when a section lacks it.
    ''' </summary>
    Function _MostraPrezzoFornitoreInEA() As Boolean
        VerificaEsistenzaFileConfig()
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Dim ConfigValore As Boolean
        Dim nodo, unnodo As System.Xml.XmlNode
        nodo = myXmlConfig.DocumentElement
        For Each nodo In nodo.ChildNodes
            'Qui creo il nodo se non esiste 
            If VerificaEsistenzaNodo(nodo, "PrezzoFornitore") = False Then
                'se il nodo non esiste lo creo
                Dim path As String = pathCartellaConfig() & ConfigXmlFile
                Dim child As XmlNode = myXmlConfig.CreateNode(XmlNodeType.Element, "PrezzoFornitore", "")
                child.InnerText = "True"
                nodo.AppendChild(child)
                ' Each creation causes an immediate save, so a reader call can write the file even
                ' though it only returns a value.
                SalvaConfigGeneraleSicuro(myXmlConfig, path)
            End If

            For Each unnodo In nodo.ChildNodes
                If unnodo.Name = "PrezzoFornitore" Then
                    ' Text is parsed on every call, so the value always reflects the file as just
                    ' reloaded, not any earlier in-memory state.
                    ConfigValore = CBool(unnodo.InnerText)
                End If

            Next
        Next
        Return ConfigValore
    End Function
    ''' <summary>
    ''' Saves the file with the new PrezzoFornitore text once per root child.
    ''' </summary>
    Sub _Agg_MostraPrezzoFornitoreInEA(ByVal bitIMposta As Boolean)
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Dim nodo, unnodo As System.Xml.XmlNode
        nodo = myXmlConfig.DocumentElement
        For Each nodo In nodo.ChildNodes
            For Each unnodo In nodo.ChildNodes
                If unnodo.Name = "PrezzoFornitore" Then
                    unnodo.InnerText = CStr(bitIMposta)
                End If
            Next
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next
    End Sub

    ''' <summary>
    ''' ScontoForn1, ScontoForn2 and ScontoForn3 are independent entries. Each reader creates and
    ''' reads only its own element, with the default "True".
    ''' </summary>
    Function _MostraScontoForn1InEA() As Boolean
        VerificaEsistenzaFileConfig()
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Dim ConfigValore As Boolean
        Dim nodo, unnodo As System.Xml.XmlNode
        nodo = myXmlConfig.DocumentElement
        For Each nodo In nodo.ChildNodes
            'Qui creo il nodo se non esiste 
            If VerificaEsistenzaNodo(nodo, "ScontoForn1") = False Then
                'se il nodo non esiste lo creo
                Dim path As String = pathCartellaConfig() & ConfigXmlFile
                Dim child As XmlNode = myXmlConfig.CreateNode(XmlNodeType.Element, "ScontoForn1", "")
                ' Creating ScontoForn1 here does not add ScontoForn2 or ScontoForn3. Those appear
                ' only when their own readers run.
                child.InnerText = "True"
                nodo.AppendChild(child)
                SalvaConfigGeneraleSicuro(myXmlConfig, path)
            End If

            For Each unnodo In nodo.ChildNodes
                If unnodo.Name = "ScontoForn1" Then
                    ConfigValore = CBool(unnodo.InnerText)
                End If

            Next
        Next
        Return ConfigValore
    End Function
    ''' <summary>
    ''' Changes only ScontoForn1. The other two ScontoForn entries keep their stored text.
    ''' </summary>
    Sub _Agg_MostraScontoForn1InEA(ByVal bitIMposta As Boolean)
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Dim nodo, unnodo As System.Xml.XmlNode
        nodo = myXmlConfig.DocumentElement
        For Each nodo In nodo.ChildNodes
            For Each unnodo In nodo.ChildNodes
                If unnodo.Name = "ScontoForn1" Then
                    unnodo.InnerText = CStr(bitIMposta)
                End If
            Next
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next
    End Sub

    ''' <summary>
    ''' Reader for ScontoForn2, following the same create-save-then-scan order as ScontoForn1.
    ''' </summary>
    Function _MostraScontoForn2InEA() As Boolean
        VerificaEsistenzaFileConfig()
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Dim ConfigValore As Boolean
        Dim nodo, unnodo As System.Xml.XmlNode
        nodo = myXmlConfig.DocumentElement
        For Each nodo In nodo.ChildNodes
            'Qui creo il nodo se non esiste 
            If VerificaEsistenzaNodo(nodo, "ScontoForn2") = False Then
                'se il nodo non esiste lo creo
                Dim path As String = pathCartellaConfig() & ConfigXmlFile
                Dim child As XmlNode = myXmlConfig.CreateNode(XmlNodeType.Element, "ScontoForn2", "")
                child.InnerText = "True"
                nodo.AppendChild(child)
                SalvaConfigGeneraleSicuro(myXmlConfig, path)
            End If

            For Each unnodo In nodo.ChildNodes
                If unnodo.Name = "ScontoForn2" Then
                    ' Example: a section holding <ScontoForn2>False</ScontoForn2> returns False
                    ' and triggers no save.
                    ConfigValore = CBool(unnodo.InnerText)
                End If

            Next
        Next
        Return ConfigValore
    End Function
    ''' <summary>
    ''' Writer for ScontoForn2, which sets every existing match and saves per section.
    ''' </summary>
    Sub _Agg_MostraScontoForn2InEA(ByVal bitIMposta As Boolean)
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Dim nodo, unnodo As System.Xml.XmlNode
        nodo = myXmlConfig.DocumentElement
        For Each nodo In nodo.ChildNodes
            For Each unnodo In nodo.ChildNodes
                If unnodo.Name = "ScontoForn2" Then
                    unnodo.InnerText = CStr(bitIMposta)
                End If
            Next
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next
    End Sub

    ''' <summary>
    ''' Reader for ScontoForn3, with the created default "True".
    ''' </summary>
    Function _MostraScontoForn3InEA() As Boolean
        VerificaEsistenzaFileConfig()
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Dim ConfigValore As Boolean
        Dim nodo, unnodo As System.Xml.XmlNode
        nodo = myXmlConfig.DocumentElement
        For Each nodo In nodo.ChildNodes
            'Qui creo il nodo se non esiste 
            If VerificaEsistenzaNodo(nodo, "ScontoForn3") = False Then
                'se il nodo non esiste lo creo
                Dim path As String = pathCartellaConfig() & ConfigXmlFile
                Dim child As XmlNode = myXmlConfig.CreateNode(XmlNodeType.Element, "ScontoForn3", "")
                child.InnerText = "True"
                nodo.AppendChild(child)
                ' The save happens before the scan, so the default is on disk before CBool runs.
                SalvaConfigGeneraleSicuro(myXmlConfig, path)
            End If

            For Each unnodo In nodo.ChildNodes
                If unnodo.Name = "ScontoForn3" Then
                    ConfigValore = CBool(unnodo.InnerText)
                End If

            Next
        Next
        Return ConfigValore
    End Function
    ''' <summary>
    ''' Writer for ScontoForn3. Sections without the element are left unchanged.
    ''' </summary>
    Sub _Agg_MostraScontoForn3InEA(ByVal bitIMposta As Boolean)
        CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Dim nodo, unnodo As System.Xml.XmlNode
        nodo = myXmlConfig.DocumentElement
        For Each nodo In nodo.ChildNodes
            For Each unnodo In nodo.ChildNodes
                If unnodo.Name = "ScontoForn3" Then
                    unnodo.InnerText = CStr(bitIMposta)
                End If
            Next
            ' Saving inside the outer loop means an exception in a later section leaves earlier
            ' sections' changes already written.
            SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        Next
    End Sub

#End Region


End Module
