Imports System.Xml
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports Newtonsoft.Json

Partial Module Mod_CreaFileConfig



    ''' <summary>
    ''' Returns the default grid width for a column on a given screen, looked up by screen name
    ''' first and then by column name. A screen or column with no matching Case leaves the
    ''' function's implicit return value at 0. For example, ("col_Descrizione", "Elenco_Articoli")
    ''' returns 400.
    ''' </summary>
    Public Function DimPredefCol_Anagrafica(ByVal nomeColonna As String, ByVal nomeForm As String) As Integer

        Select Case nomeForm

            ' Column keys differ between screens for the same data: here the article code is
            ' "col_CodiceArticolo", while under "selezionaArt" it is "CodiceArticolo". A caller
            ' must pass the exact key for that screen, or it gets 0.
            Case "Elenco_Articoli"

                Select Case nomeColonna
                    Case "col_CodiceArticolo"
                        DimPredefCol_Anagrafica = 130
                    Case "col_CodiceArtSostituito"
                        DimPredefCol_Anagrafica = 80
                    Case "col_Barcode"
                        DimPredefCol_Anagrafica = 100
                    Case "col_Descrizione"
                        DimPredefCol_Anagrafica = 400
                    Case "categoria"
                        DimPredefCol_Anagrafica = 100
                    Case "UM"
                        DimPredefCol_Anagrafica = 100
                    Case "PrezzoFornitore"
                        DimPredefCol_Anagrafica = 120
                    Case "PrezzoFornitoreIvato"
                        DimPredefCol_Anagrafica = 120

                    Case "col_ScForn1"
                        DimPredefCol_Anagrafica = 60
                    Case "col_ScForn2"
                        DimPredefCol_Anagrafica = 60
                    Case "col_ScForn3"
                        DimPredefCol_Anagrafica = 60
                    Case "col_PrzAcqScontato"
                        DimPredefCol_Anagrafica = 120
                    Case "col_PrzAcqScontatoIvato"
                        DimPredefCol_Anagrafica = 120

                    Case "CostoMedio"
                        DimPredefCol_Anagrafica = 100
                    Case "QtàDisponibile"
                        DimPredefCol_Anagrafica = 70
                    Case "QtàMinima"
                        DimPredefCol_Anagrafica = 70

                    Case "SocietàF"
                        DimPredefCol_Anagrafica = 160
                    Case "Dettagli"
                        DimPredefCol_Anagrafica = 80
                    Case "StoricoSconti"
                        DimPredefCol_Anagrafica = 100

                End Select

            ' "UM" appears on both article screens with different widths (100 here, 60 there), so
            ' the screen name decides which value comes back.
            Case "selezionaArt"

                Select Case nomeColonna
                    Case "CodiceArticolo"
                        DimPredefCol_Anagrafica = 130
                    Case "CodiceArtSostituito"
                        DimPredefCol_Anagrafica = 80
                    Case "Descrizione"
                        DimPredefCol_Anagrafica = 300
                    Case "UM"
                        DimPredefCol_Anagrafica = 60
                    Case "PrezzoFornitore"
                        DimPredefCol_Anagrafica = 100
                    Case "PrezzoFornitoreIvato"
                        DimPredefCol_Anagrafica = 100
                    Case "PrezzoListino"
                        DimPredefCol_Anagrafica = 100
                    Case "PrezzoListinoIvato"
                        DimPredefCol_Anagrafica = 100
                    Case "col_ScForn1"
                        DimPredefCol_Anagrafica = 80
                    Case "col_ScForn2"
                        DimPredefCol_Anagrafica = 80
                    Case "col_ScForn3"
                        DimPredefCol_Anagrafica = 80
                    Case "CostoMedio"
                        DimPredefCol_Anagrafica = 100
                    Case "qtaminima"
                        DimPredefCol_Anagrafica = 60
                    Case "QtàDisponibile"
                        DimPredefCol_Anagrafica = 60
                    Case "barcode"
                        DimPredefCol_Anagrafica = 120
                    Case "UltimoFornitore"
                        DimPredefCol_Anagrafica = 150
                    Case "col_PrzAcqScontato"
                        DimPredefCol_Anagrafica = 100
                    Case "col_PrzAcqScontatoIvato"
                        DimPredefCol_Anagrafica = 100
                End Select

            Case "Form_ElencoAnagrafica"

                Select Case nomeColonna
                    Case "col_Codice"
                        DimPredefCol_Anagrafica = 100
                    Case "col_DescrizioneNominativo"
                        DimPredefCol_Anagrafica = 250
                    Case "col_Cognome"
                        DimPredefCol_Anagrafica = 100
                    Case "col_Nome"
                        DimPredefCol_Anagrafica = 100
                    Case "col_DataDiNascita"
                        DimPredefCol_Anagrafica = 100
                    Case "col_Piva"
                        DimPredefCol_Anagrafica = 120
                    Case "col_CodiceFiscale"
                        DimPredefCol_Anagrafica = 120
                    Case "col_Indirizzo"
                        DimPredefCol_Anagrafica = 150
                    Case "col_Cap"
                        DimPredefCol_Anagrafica = 80
                    Case "col_Città"
                        DimPredefCol_Anagrafica = 100
                    Case "col_Provincia"
                        DimPredefCol_Anagrafica = 80
                    Case "col_Nazione"
                        DimPredefCol_Anagrafica = 100
                    Case "col_Telefono"
                        DimPredefCol_Anagrafica = 100
                    Case "col_Cellulare"
                        DimPredefCol_Anagrafica = 100
                    Case "col_Fax"
                        DimPredefCol_Anagrafica = 100
                    Case "col_Email"
                        DimPredefCol_Anagrafica = 100
                    Case "col_SitoWeb"
                        DimPredefCol_Anagrafica = 100
                    Case "col_Banca"
                        DimPredefCol_Anagrafica = 100
                    Case "col_IBAN"
                        DimPredefCol_Anagrafica = 120
                    Case "col_Fido"
                        DimPredefCol_Anagrafica = 100
                    Case "col_Sconto"
                        DimPredefCol_Anagrafica = 100
                    Case "col_PasswordWeb"
                        DimPredefCol_Anagrafica = 120

                End Select

            ' "dgHeight" is looked up through the same function as the column names, and it
            ' returns 60 for both planning screens.
            Case "PlanningMensile"
                Select Case nomeColonna
                    Case "col_Attività_Eventi_Luogo"
                        DimPredefCol_Anagrafica = 100
                    Case "col_Risorse"
                        DimPredefCol_Anagrafica = 100
                    Case "Col_giorno"
                        DimPredefCol_Anagrafica = 50
                    Case "dgHeight"
                        DimPredefCol_Anagrafica = 60
                    Case "col_Attività_Eventi_Luogo2"
                        DimPredefCol_Anagrafica = 100
                    Case "col_Risorse2"
                        DimPredefCol_Anagrafica = 100
                    Case "Col_giorno2"
                        DimPredefCol_Anagrafica = 50
                End Select

            Case "PlanningGiornaliero"
                Select Case nomeColonna
                    Case "col_Orario"
                        DimPredefCol_Anagrafica = 150
                    Case "col_IDRisorsa"
                        DimPredefCol_Anagrafica = 300
                    Case "dgHeight"
                        DimPredefCol_Anagrafica = 60
                End Select

        End Select
    End Function

    ''' <summary>
    ''' Stores a new width for one column of one screen in the settings file. It only overwrites
    ''' nodes that already exist and never creates a missing one. A node gets created by
    ''' `_MostraColonna` for its own key only, so a width key that is not already in the file is
    ''' silently not saved.
    ''' </summary>
    Public Sub _Agg_DimColInAnagrafica(ByVal nomeColonna As String, ByVal nomeForm As String, ByVal intWidth As Integer)

        ' The reload discards any in-memory edits, so the file on disk is the only source of the
        ' current values.
        Call CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        Dim root As XmlNode = myXmlConfig.DocumentElement

        ' Every direct child of the root is treated as a group, and each group is searched for the
        ' key, so the same key in several groups gets updated in all of them.
        For Each gruppoNode As XmlNode In root.ChildNodes
            Dim nodo As XmlNode
            For Each nodo In gruppoNode.ChildNodes
                ' The key is column and screen joined by an underscore. For example, ("col_Cap",
                ' "Form_ElencoAnagrafica") matches the node "col_Cap_Form_ElencoAnagrafica". The
                ' Integer is stored as its decimal text, such as "80".
                If nodo.Name = nomeColonna & "_" & nomeForm Then nodo.InnerText = intWidth
            Next

            ' The save sits inside the group loop, so the file is written once per group, even for
            ' groups where nothing changed.
            Call SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        Next

    End Sub

    ''' <summary>
    ''' Reads whether a column is visible on a screen, adding the setting with a default of True
    ''' wherever it is missing. It returns False only when the root has no child groups at all.
    ''' </summary>
    Public Function _MostraColonna(ByVal nomeCol As String, ByVal nomeForm As String) As Boolean
        VerificaEsistenzaFileConfig()
        Call CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        _MostraColonna = False
        Dim root As XmlNode = myXmlConfig.DocumentElement

        For Each gruppoNode As XmlNode In root.ChildNodes

            ' A group that lacks the key gets a new child element for it, and the file is saved
            ' right away. The read loop below therefore always finds the key in every group.
            If VerificaEsistenzaNodo(gruppoNode, nomeCol & "_" & nomeForm) = False Then
                Dim pathFileXML2 As String = pathCartellaConfig() & ConfigXmlFile
                ' The element name is built from the caller's strings. A column or screen name
                ' that is not a valid XML name makes CreateNode throw.
                Dim ElemNodo2 As XmlNode = myXmlConfig.CreateNode(XmlNodeType.Element, nomeCol & "_" & nomeForm, "")
                ' The Boolean is stored as the text "True", so a new column starts out visible.
                ElemNodo2.InnerText = True
                gruppoNode.AppendChild(ElemNodo2)
                Call SalvaConfigGeneraleSicuro(myXmlConfig, pathFileXML2)
            End If

            Dim gruppo As XmlNode
            For Each gruppo In gruppoNode.ChildNodes
                If gruppo.Name = nomeCol & "_" & nomeForm Then
                    ' The text is converted implicitly to Boolean. "True" and "False" convert,
                    ' while any other text raises an InvalidCastException. When several groups
                    ' hold the key, the last group's value is returned.
                    _MostraColonna = gruppo.InnerText
                End If
            Next

        Next

    End Function

    ''' <summary>
    ''' Writes a column's visibility flag into every group that already has the key. A key never
    ''' read through `_MostraColonna` has no node yet, so the call changes nothing.
    ''' </summary>
    Public Sub _Agg_MostraColonna(ByVal nomeColonna As String, ByVal nomeForm As String, ByVal bitIMposta As Boolean)

        Call CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        Dim root As XmlNode = myXmlConfig.DocumentElement

        For Each gruppoNode As XmlNode In root.ChildNodes
            Dim nodo As XmlNode
            For Each nodo In gruppoNode.ChildNodes
                ' The Boolean is written as the text "True" or "False", which is the form that
                ' `_MostraColonna` converts back.
                If nodo.Name = nomeColonna & "_" & nomeForm Then nodo.InnerText = bitIMposta
            Next

            ' As with the width update, the file is saved once for each group the loop visits.
            Call SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        Next

    End Sub

    ''' <summary>
    ''' Tells whether prices in documents of a given type are shown with VAT. The key is
    ''' "visPrezziIvati_" followed by the type number, so type 3 reads "visPrezziIvati_3". It
    ''' follows the same create-if-missing-then-read pattern as `_MostraColonna`.
    ''' </summary>
    Public Function _MostraPrezziIvatiInDoc(ByVal IDTipoDoc As Integer) As Boolean
        VerificaEsistenzaFileConfig()
        Call CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
        ' This False survives only if the root has no groups, because every group either holds the
        ' key or receives it below.
        _MostraPrezziIvatiInDoc = False
        Dim root As XmlNode = myXmlConfig.DocumentElement

        For Each gruppoNode As XmlNode In root.ChildNodes

            If VerificaEsistenzaNodo(gruppoNode, "visPrezziIvati_" & IDTipoDoc) = False Then
                Dim pathFileXML2 As String = pathCartellaConfig() & ConfigXmlFile
                Dim ElemNodo2 As XmlNode = myXmlConfig.CreateNode(XmlNodeType.Element, "visPrezziIvati_" & IDTipoDoc, "")
                ' A document type seen for the first time defaults to showing prices with VAT.
                ElemNodo2.InnerText = True
                gruppoNode.AppendChild(ElemNodo2)
                Call SalvaConfigGeneraleSicuro(myXmlConfig, pathFileXML2)

            End If

            Dim gruppo As XmlNode
            For Each gruppo In gruppoNode.ChildNodes
                If gruppo.Name = "visPrezziIvati_" & IDTipoDoc Then
                    ' Same implicit text-to-Boolean conversion as for column visibility:
                    ' unreadable text throws, and the last matching group wins.
                    _MostraPrezziIvatiInDoc = gruppo.InnerText
                End If
            Next

        Next

    End Function

    ''' <summary>
    ''' Sets the VAT-inclusive display flag for one document type, changing only nodes that already
    ''' exist. A type never read through `_MostraPrezziIvatiInDoc` has no node, so the call changes
    ''' nothing.
    ''' </summary>
    Public Sub _Agg_MostraPrezziIvatiInDoc(ByVal IDTipoDoc As Integer, ByVal bitMostra As Boolean)

        Call CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        Dim root As XmlNode = myXmlConfig.DocumentElement

        For Each gruppoNode As XmlNode In root.ChildNodes
            Dim nodo As XmlNode
            For Each nodo In gruppoNode.ChildNodes
                ' The type number is turned into text inside the key, so the type 12 key is
                ' "visPrezziIvati_12". The stored value is "True" or "False".
                If nodo.Name = "visPrezziIvati_" & IDTipoDoc Then nodo.InnerText = bitMostra
            Next

            ' The file is rewritten once for every group the loop visits.
            Call SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)

        Next

    End Sub


End Module
