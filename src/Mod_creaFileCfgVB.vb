Imports System.IO
Imports System.Xml
''' <summary>
''' Keeps the counter-sale screen settings in one XML file under the configuration folder. Every
''' getter and setter reloads the whole file into the shared myXmlConfigVB, works on the children of
''' each element under the root, and saves straight away, so no value is cached between calls.
''' </summary>
Module Mod_creaFileCfgVB

    ''' <summary>
    ''' Shared by every method and reloaded at the start of each one, so whatever an earlier call
    ''' left in memory is replaced before it is used.
    ''' </summary>
    Dim myXmlConfigVB As New XmlDocument
    ''' <summary>
    ''' Joined to pathCartellaConfig() by plain concatenation, so this leading backslash is the only
    ''' separator between the folder and the file name.
    ''' </summary>
    Dim ConfigXmlFileVB As String = "\configVbanco.xml"


    ''' <summary>
    ''' Creates the settings file with its defaults only when it is missing; an existing file is
    ''' never rewritten here, so saved user choices survive.
    ''' </summary>
    Sub VerificaEsistenzaFileConfigVB()
        ' The folder check comes first because XmlTextWriter, given a path, cannot create a
        ' missing directory and would throw instead of creating the file.
        VerificaEsistDirectoryConfigurazione()

        If Not File.Exists(pathCartellaConfig() & ConfigXmlFileVB) Then
            creaFileconfigVbanco()
        End If
    End Sub


    ''' <summary>
    ''' Writes a new file made of a Parametri root holding one ConfigVbanco element with the default
    ''' values. Opening the writer on a path replaces any file already there, so callers only reach
    ''' this through VerificaEsistenzaFileConfigVB.
    ''' </summary>
    Sub creaFileconfigVbanco()
        Dim writer As New System.Xml.XmlTextWriter(pathCartellaConfig() & ConfigXmlFileVB, System.Text.Encoding.UTF8)

        ' Passing True writes standalone="yes" in the XML declaration.
        writer.WriteStartDocument(True)
        writer.Formatting = Formatting.Indented
        writer.Indentation = 2
        ' Root element; the readers below walk its children and look for settings one level
        ' further down, inside ConfigVbanco.
        writer.WriteStartElement("Parametri")
        ' Default VAT code, stored as-is as the text of CodIva_RepSalumeriaVEMA and later read
        ' back trimmed by _CodIvaIvaRepSalumeria_VEMA.
        Dim strCodIva_RepSalumi As String = "E"
        'VBanco a Schermo Intero
        Dim bitVBSkIntero As Boolean = True
        'VBanco Visibile ColCodiceArt
        Dim bitVisColCodArt As Boolean = True
        'VBanco visibile Colonna Categoria
        Dim bitVisColCategorie As Boolean = False
        'VBanco visibile Colonna Listini
        Dim bitVisColListini As Boolean = False
        'VBanco visibile Colonna Sc1
        Dim bitVisColSc1 As Boolean = True
        'VBanco visibile Colonna Sc2
        Dim bitVisColSc2 As Boolean = False
        'VBanco visibile Colonna Sc3
        Dim bitVisColSc3 As Boolean = False
        'VBanco visibile Colonna Prz Acquisto
        Dim bitVisColPrzAcq As Boolean = False
        'VBanco visibile Colonna Giacenza
        Dim bitVisColGIacenza As Boolean = False
        'VBanco visibile Colonna Importo
        Dim bitVisColImporto As Boolean = False
        'VBanco visibile Colonna Magazzino
        Dim bitVisColMagazzino As Boolean = False
        ' The warehouse-movement and VAT-inclusive-price flags both start off hidden.
        Dim bitVisColMovimentaMagazzino As Boolean = False
        Dim bitVisPrezziIvati As Boolean = False

        Dim bitVisColTaglieColori As Boolean = False
        Dim bitvisFormRicercaTS As Boolean = False
        ' Written as the text "0", the same value _PagamentoPredefVB adds when the element is
        ' missing.
        Dim intIDModPagPrefedVB As Integer = 0
        ' The arguments must stay in the order of creaNodo's signature, where the search-form flag
        ' comes before the sizes and colours flag; swapping two Boolean arguments would still
        ' compile but store each value under the other element's name.
        creaNodo(bitVBSkIntero, strCodIva_RepSalumi, bitVisColCodArt, bitVisColCategorie, bitVisColListini, bitVisColSc1, bitVisColSc2, bitVisColSc3, bitVisColPrzAcq, bitVisColGIacenza, bitVisColImporto, bitVisColMagazzino, bitVisColMovimentaMagazzino, bitVisPrezziIvati, bitvisFormRicercaTS, bitVisColTaglieColori, intIDModPagPrefedVB, writer)

        ' Closes Parametri; Close then flushes and releases the file so the Load calls in the
        ' getters can open it.
        writer.WriteEndElement()
        writer.WriteEndDocument()
        writer.Close()
    End Sub


    ''' <summary>
    ''' Writes the ConfigVbanco element and its children through the writer it is given, and leaves
    ''' closing the root and the document to creaFileconfigVbanco. IDListinoPredefVB and the vis_
    ''' column names of ValorePredefVisColonna are not written here; they are added later by the
    ''' getters that need them.
    ''' </summary>
    Private Sub creaNodo(ByVal bitVBSkIntero As Boolean, ByVal strCodiVaRepSalumi As String,
                         ByVal bitVisColCodArt As Boolean, ByVal bitVisColCategorie As Boolean, ByVal bitVisColListini As Boolean,
                         ByVal bitVisColSc1 As Boolean, ByVal bitVisColSc2 As Boolean, ByVal bitVisColSc3 As Boolean,
                         ByVal bitVisColPrzAcq As Boolean, ByVal bitVisColGIacenza As Boolean, ByVal bitVisColImporto As Boolean,
                         ByVal bitVisColMagazzino As Boolean, ByVal bitVisColMovimentaMagazzino As Boolean,
                         ByVal bitVisPrezziIvati As Boolean, ByVal bitvisFormRicercaTS As Boolean, ByVal bitVisColTaglieColori As Boolean,
                         ByVal intIDModPagPrefedVB As Integer,
                         ByVal writer As XmlTextWriter)


        ' Left open on return; the WriteEndElement in creaFileconfigVbanco closes it while the
        ' writer auto-closes nothing in between.
        writer.WriteStartElement("ConfigVbanco")

        'VBanco a Schermo Intero
        writer.WriteStartElement("VBancoSkIntero")
        ' The Boolean is implicitly converted to the string "True" or "False", which is the same
        ' text the Boolean getters later convert back.
        writer.WriteString(bitVBSkIntero)
        writer.WriteEndElement()

        'Codice Iva applicato nella Riparazione Salumeria BarCode Vema
        writer.WriteStartElement("CodIva_RepSalumeriaVEMA")
        ' The VAT code is written unchanged, with no trimming; readers trim it on the way back.
        writer.WriteString(strCodiVaRepSalumi)
        writer.WriteEndElement()

        'VBanco visibile Colonna Cod Articolo
        writer.WriteStartElement("visColCodArt")
        writer.WriteString(bitVisColCodArt)
        writer.WriteEndElement()
        'VBanco visibile Colonna Categoria
        writer.WriteStartElement("visColCategoria")
        writer.WriteString(bitVisColCategorie)
        writer.WriteEndElement()
        'VBanco visibile Colonna Listini
        writer.WriteStartElement("visColListini")
        writer.WriteString(bitVisColListini)
        writer.WriteEndElement()

        'VBanco visibile Colonna Sc1
        writer.WriteStartElement("visColSc1")
        writer.WriteString(bitVisColSc1)
        writer.WriteEndElement()
        'VBanco visibile Colonna Sc2
        writer.WriteStartElement("visColSc2")
        writer.WriteString(bitVisColSc2)
        writer.WriteEndElement()
        'VBanco visibile Colonna Sc3
        writer.WriteStartElement("visColSc3")
        writer.WriteString(bitVisColSc3)
        writer.WriteEndElement()
        'VBanco visibile Colonna PrzAcq
        writer.WriteStartElement("visColPrzAcq")
        writer.WriteString(bitVisColPrzAcq)
        writer.WriteEndElement()
        'VBanco visibile Colonna Giacenza
        writer.WriteStartElement("visColGiacenza")
        writer.WriteString(bitVisColGIacenza)
        writer.WriteEndElement()
        'VBanco visibile Colonna Importo
        writer.WriteStartElement("visColImporto")
        writer.WriteString(bitVisColImporto)
        writer.WriteEndElement()

        'VBanco visibile Colonna Magazzino
        writer.WriteStartElement("visColMagazzino")
        writer.WriteString(bitVisColMagazzino)
        writer.WriteEndElement()


        'VBanco visibile Mod Movimenta Magazzino
        writer.WriteStartElement("visColMovimentaMagazzino")
        writer.WriteString(bitVisColMovimentaMagazzino)
        writer.WriteEndElement()

        'Visualizza Prezzi Ivati!!
        writer.WriteStartElement("visPrezziIvati")
        writer.WriteString(bitVisPrezziIvati)
        writer.WriteEndElement()

        'VBanco visibile Form Ricerca TS
        writer.WriteStartElement("visFormRicercaTS")
        writer.WriteString(bitvisFormRicercaTS)
        writer.WriteEndElement()


        'VBanco visibile Colonna Taglie Colori
        writer.WriteStartElement("visColTaglieColori")
        writer.WriteString(bitVisColTaglieColori)
        writer.WriteEndElement()

        writer.WriteStartElement("IDModPagamentoPredef")
        ' The Integer becomes its decimal text, for example 0 becomes "0".
        writer.WriteString(intIDModPagPrefedVB)
        writer.WriteEndElement()


    End Sub


    ''' <summary>
    ''' Returns whether the grid column named nomeColonna is shown. Unlike the fixed-name getters,
    ''' it adds a missing element with the default from ValorePredefVisColonna and saves before
    ''' reading, so the first call on a new name grows the file.
    ''' </summary>
    Function _MostraColInVBanco(nomeColonna As String) As Boolean

        ' Ensures the file exists before Load, which would otherwise throw FileNotFoundException.
        VerificaEsistenzaFileConfigVB()
        myXmlConfigVB.Load(pathCartellaConfig() & ConfigXmlFileVB)


        Dim nodocasseCUG As XmlNode = myXmlConfigVB.DocumentElement

        ' The loop reuses nodocasseCUG as its variable; the ChildNodes collection is taken from
        ' the root once, before the variable starts pointing at each child (normally the single
        ' ConfigVbanco).
        For Each nodocasseCUG In nodocasseCUG.ChildNodes
            ' Each child of the root gets its own check, so a file with several setting blocks
            ' receives the missing element in every block.
            If VerificaEsistenzaNodo(nodocasseCUG, nomeColonna) = False Then

                Dim filepath As String = pathCartellaConfig() & ConfigXmlFileVB
                Dim newElem As XmlNode = myXmlConfigVB.CreateNode(XmlNodeType.Element, nomeColonna, "")
                ' Assigning the Boolean default stores "True" or "False". For example,
                ' "vis_Sconto1" on a fresh file is missing, gets "True", is saved, and the call
                ' returns True.
                newElem.InnerText = ValorePredefVisColonna(nomeColonna)
                nodocasseCUG.AppendChild(newElem)
                ' Saved at once, so the added element stays in the file even if the read below
                ' then fails.
                myXmlConfigVB.Save(filepath)

            End If

            ' The appended element is now a child of this block, so this scan finds it in the same
            ' call.
            For Each cCUG As XmlNode In nodocasseCUG.ChildNodes
                If cCUG.Name = nomeColonna Then
                    ' The text is implicitly converted to Boolean: "True" or "False" in any letter
                    ' case work, a number converts as zero or non-zero, and any other text throws
                    ' InvalidCastException. When several blocks match, the last one wins; with no
                    ' children under the root, the function returns False.
                    _MostraColInVBanco = cCUG.InnerText
                End If
            Next

        Next


    End Function


    ''' <summary>
    ''' Default visibility for each column name used by _MostraColInVBanco; only vis_Sconto1 starts
    ''' visible.
    ''' </summary>
    Function ValorePredefVisColonna(nomeColonna As String) As Boolean

        ' Names are matched exactly, with case. A name not listed falls through every Case, and
        ' the function then returns the Boolean default, False.
        Select Case nomeColonna
            Case "vis_CodArticolo" : Return False
            Case "vis_categoria" : Return False
            Case "vis_AliquotaIVA" : Return False
            Case "vis_ModListino" : Return False
            Case "vis_Sconto1" : Return True
            Case "vis_Sconto2" : Return False
            Case "vis_Sconto3" : Return False
            Case "vis_TotaleImponibile" : Return False
            Case "vis_TotaleImposta" : Return False
            Case "vis_prezzoAcquisto" : Return False
            Case "vis_Magazzino" : Return False
            Case "vis_ScaricaMagazzino" : Return False
            Case "vis_Giacenza" : Return False
            Case "vis_Provv" : Return False
            Case "vis_TagliaColore" : Return False
            Case "vis_SerialeLotto" : Return False
            Case "vis_DataScadLotto" : Return False
            Case "vis_DataProdLotto" : Return False
            Case "vis_NomeFornitoreRif" : Return False

        End Select

    End Function


    ''' <summary>
    ''' Sets the visibility of one column by name. It does not create the file or the element, so
    ''' the matching getter must have run first; otherwise Load throws, or nothing changes while the
    ''' file is still saved.
    ''' </summary>
    Sub _Agg_MostraColInVBanco(parametro As String, bitMostra As Boolean)


        myXmlConfigVB.Load(pathCartellaConfig() & ConfigXmlFileVB)

        Dim nodocasseCUG As XmlNode = myXmlConfigVB.DocumentElement
        ' Only elements one level below each root child are searched, matching how the getters
        ' read.
        For Each nodocasseCUG In nodocasseCUG.ChildNodes
            For Each cCUG As XmlNode In nodocasseCUG.ChildNodes
                If cCUG.Name = parametro Then
                    ' The Boolean is stored as "True" or "False", the form _MostraColInVBanco
                    ' reads back.
                    cCUG.InnerText = bitMostra
                End If
            Next

            ' Saves once per root child, even when no element in that block matched.
            myXmlConfigVB.Save(pathCartellaConfig() & ConfigXmlFileVB)

        Next


    End Sub


    ''' <summary>
    ''' Returns the default payment method ID as trimmed text. It adds IDModPagamentoPredef with "0"
    ''' when a block lacks it, so files written without that element still yield a value; with no
    ''' block under the root it returns Nothing.
    ''' </summary>
    Function _PagamentoPredefVB() As String

        VerificaEsistenzaFileConfigVB()
        myXmlConfigVB.Load(pathCartellaConfig() & ConfigXmlFileVB)

        Dim nodocasseCUG As XmlNode = myXmlConfigVB.DocumentElement

        For Each nodocasseCUG In nodocasseCUG.ChildNodes
            ' The same check-add-save sequence as _MostraColInVBanco, with a fixed name and
            ' default.
            If VerificaEsistenzaNodo(nodocasseCUG, "IDModPagamentoPredef") = False Then
                Dim filepath As String = pathCartellaConfig() & ConfigXmlFileVB
                Dim newElem As XmlNode = myXmlConfigVB.CreateNode(XmlNodeType.Element, "IDModPagamentoPredef", "")
                newElem.InnerText = "0"
                nodocasseCUG.AppendChild(newElem)
                myXmlConfigVB.Save(filepath)
            End If
            For Each cCUG As XmlNode In nodocasseCUG.ChildNodes
                If cCUG.Name = "IDModPagamentoPredef" Then
                    ' Trim removes stray spaces around the number, so the value matches what
                    ' _Agg_ModPagPredefVB stores.
                    _PagamentoPredefVB = Trim(cCUG.InnerText)
                End If
            Next

        Next

    End Function

    ''' <summary>
    ''' Returns whether the sizes and colours column is shown. A new file already holds False from
    ''' creaFileconfigVbanco; the True below is used only when a block has no visColTaglieColori
    ''' element.
    ''' </summary>
    Function _MostraColTaglieColoriInVB() As Boolean

        VerificaEsistenzaFileConfigVB()
        myXmlConfigVB.Load(pathCartellaConfig() & ConfigXmlFileVB)

        Dim nodocasseCUG As XmlNode = myXmlConfigVB.DocumentElement

        For Each nodocasseCUG In nodocasseCUG.ChildNodes
            If VerificaEsistenzaNodo(nodocasseCUG, "visColTaglieColori") = False Then
                Dim filepath As String = pathCartellaConfig() & ConfigXmlFileVB
                Dim newElem As XmlNode = myXmlConfigVB.CreateNode(XmlNodeType.Element, "visColTaglieColori", "")
                ' Stored as text directly, so it goes through the same string-to-Boolean
                ' conversion as a value the user saved.
                newElem.InnerText = "True"
                nodocasseCUG.AppendChild(newElem)
                myXmlConfigVB.Save(filepath)
            End If
            For Each cCUG As XmlNode In nodocasseCUG.ChildNodes
                If cCUG.Name = "visColTaglieColori" Then
                    ' Implicit conversion from the text; the rules are the same as in
                    ' _MostraColInVBanco.
                    _MostraColTaglieColoriInVB = cCUG.InnerText
                End If
            Next

        Next

    End Function


    ''' <summary>
    ''' Returns the search-form flag as trimmed text rather than Boolean, so callers get "True" or
    ''' "False". It adds nothing when the element is missing and then returns Nothing.
    ''' </summary>
    Function _MostraRicercaArticoliModTouch() As String

        VerificaEsistenzaFileConfigVB()
        myXmlConfigVB.Load(pathCartellaConfig() & ConfigXmlFileVB)


        Dim nodocasseCUG As XmlNode = myXmlConfigVB.DocumentElement

        For Each nodocasseCUG In nodocasseCUG.ChildNodes
            For Each cCUG As XmlNode In nodocasseCUG.ChildNodes
                If cCUG.Name = "visFormRicercaTS" Then
                    ' The last matching element wins if several blocks hold it.
                    _MostraRicercaArticoliModTouch = Trim(cCUG.InnerText)
                End If
            Next

        Next


    End Function
    ''' <summary>
    ''' Returns the stored VAT code trimmed, or Nothing when the element is absent, since this
    ''' reader does not add it.
    ''' </summary>
    Function _CodIvaIvaRepSalumeria_VEMA() As String

        VerificaEsistenzaFileConfigVB()
        myXmlConfigVB.Load(pathCartellaConfig() & ConfigXmlFileVB)


        Dim nodocasseCUG As XmlNode = myXmlConfigVB.DocumentElement

        For Each nodocasseCUG In nodocasseCUG.ChildNodes
            For Each cCUG As XmlNode In nodocasseCUG.ChildNodes
                If cCUG.Name = "CodIva_RepSalumeriaVEMA" Then
                    ' Trimming here means spaces around the code, including those stored by
                    ' _AggiornaCodIvaRepSalumeria, which does not trim, never reach the caller.
                    _CodIvaIvaRepSalumeria_VEMA = Trim(cCUG.InnerText)
                End If
            Next

        Next


    End Function


    ''' <summary>
    ''' Returns the full-screen flag. This and the Boolean getters that follow create the file when
    ''' missing but never add a missing element; in that case they return False.
    ''' </summary>
    Function _MostraVBancoFullScreen() As Boolean

        VerificaEsistenzaFileConfigVB()
        myXmlConfigVB.Load(pathCartellaConfig() & ConfigXmlFileVB)


        Dim nodocasseCUG As XmlNode = myXmlConfigVB.DocumentElement

        For Each nodocasseCUG In nodocasseCUG.ChildNodes
            For Each cCUG As XmlNode In nodocasseCUG.ChildNodes
                If cCUG.Name = "VBancoSkIntero" Then
                    ' "True" or "False" text converts to Boolean; other text throws
                    ' InvalidCastException.
                    _MostraVBancoFullScreen = cCUG.InnerText
                End If
            Next

        Next


    End Function

    ''' <summary>
    ''' Item-code column flag, visColCodArt, which is True in a new file.
    ''' </summary>
    Function _MostraColCodArtInVB() As Boolean

        VerificaEsistenzaFileConfigVB()
        myXmlConfigVB.Load(pathCartellaConfig() & ConfigXmlFileVB)


        Dim nodocasseCUG As XmlNode = myXmlConfigVB.DocumentElement

        For Each nodocasseCUG In nodocasseCUG.ChildNodes
            For Each cCUG As XmlNode In nodocasseCUG.ChildNodes
                If cCUG.Name = "visColCodArt" Then

                    _MostraColCodArtInVB = cCUG.InnerText
                End If
            Next

        Next


    End Function
    ''' <summary>
    ''' Category column flag, visColCategoria; note the singular element name, written by creaNodo
    ''' and updated by _Agg_VisColCategorie_VBanco.
    ''' </summary>
    Function _MostraColCategorieVB() As Boolean

        VerificaEsistenzaFileConfigVB()
        myXmlConfigVB.Load(pathCartellaConfig() & ConfigXmlFileVB)


        Dim nodocasseCUG As XmlNode = myXmlConfigVB.DocumentElement

        For Each nodocasseCUG In nodocasseCUG.ChildNodes
            For Each cCUG As XmlNode In nodocasseCUG.ChildNodes
                If cCUG.Name = "visColCategoria" Then
                    _MostraColCategorieVB = cCUG.InnerText
                End If
            Next

        Next


    End Function
    ''' <summary>
    ''' Price-list column flag, read from visColListini.
    ''' </summary>
    Function _MostraColListiniInVB() As Boolean

        VerificaEsistenzaFileConfigVB()
        myXmlConfigVB.Load(pathCartellaConfig() & ConfigXmlFileVB)


        Dim nodocasseCUG As XmlNode = myXmlConfigVB.DocumentElement

        For Each nodocasseCUG In nodocasseCUG.ChildNodes
            For Each cCUG As XmlNode In nodocasseCUG.ChildNodes
                If cCUG.Name = "visColListini" Then
                    _MostraColListiniInVB = cCUG.InnerText
                End If
            Next

        Next


    End Function
    ''' <summary>
    ''' Flag for the first discount column, visColSc1, which defaults to True in a new file.
    ''' </summary>
    Function _MostraColSc1InVB() As Boolean

        VerificaEsistenzaFileConfigVB()
        myXmlConfigVB.Load(pathCartellaConfig() & ConfigXmlFileVB)


        Dim nodocasseCUG As XmlNode = myXmlConfigVB.DocumentElement

        For Each nodocasseCUG In nodocasseCUG.ChildNodes
            For Each cCUG As XmlNode In nodocasseCUG.ChildNodes
                If cCUG.Name = "visColSc1" Then
                    _MostraColSc1InVB = cCUG.InnerText
                End If
            Next

        Next


    End Function
    ''' <summary>
    ''' Flag for the second discount column, visColSc2.
    ''' </summary>
    Function _MostraColSc2InVB() As Boolean

        VerificaEsistenzaFileConfigVB()
        myXmlConfigVB.Load(pathCartellaConfig() & ConfigXmlFileVB)


        Dim nodocasseCUG As XmlNode = myXmlConfigVB.DocumentElement

        For Each nodocasseCUG In nodocasseCUG.ChildNodes
            For Each cCUG As XmlNode In nodocasseCUG.ChildNodes
                If cCUG.Name = "visColSc2" Then
                    _MostraColSc2InVB = cCUG.InnerText
                End If
            Next

        Next


    End Function
    ''' <summary>
    ''' Flag for the third discount column, visColSc3.
    ''' </summary>
    Function _MostraColSc3InVB() As Boolean

        VerificaEsistenzaFileConfigVB()
        myXmlConfigVB.Load(pathCartellaConfig() & ConfigXmlFileVB)


        Dim nodocasseCUG As XmlNode = myXmlConfigVB.DocumentElement

        For Each nodocasseCUG In nodocasseCUG.ChildNodes
            For Each cCUG As XmlNode In nodocasseCUG.ChildNodes
                If cCUG.Name = "visColSc3" Then
                    _MostraColSc3InVB = cCUG.InnerText
                End If
            Next

        Next


    End Function
    ''' <summary>
    ''' Purchase-price column flag, visColPrzAcq.
    ''' </summary>
    Function _MostraColPrzAcqInVB() As Boolean

        VerificaEsistenzaFileConfigVB()
        myXmlConfigVB.Load(pathCartellaConfig() & ConfigXmlFileVB)


        Dim nodocasseCUG As XmlNode = myXmlConfigVB.DocumentElement

        For Each nodocasseCUG In nodocasseCUG.ChildNodes
            For Each cCUG As XmlNode In nodocasseCUG.ChildNodes
                If cCUG.Name = "visColPrzAcq" Then
                    _MostraColPrzAcqInVB = cCUG.InnerText
                End If
            Next

        Next


    End Function
    ''' <summary>
    ''' Stock column flag, read from visColGiacenza.
    ''' </summary>
    Function _MostraColGIacenzaInVB() As Boolean

        VerificaEsistenzaFileConfigVB()
        myXmlConfigVB.Load(pathCartellaConfig() & ConfigXmlFileVB)


        Dim nodocasseCUG As XmlNode = myXmlConfigVB.DocumentElement

        For Each nodocasseCUG In nodocasseCUG.ChildNodes
            For Each cCUG As XmlNode In nodocasseCUG.ChildNodes
                If cCUG.Name = "visColGiacenza" Then
                    _MostraColGIacenzaInVB = cCUG.InnerText
                End If
            Next

        Next


    End Function
    ''' <summary>
    ''' Amount column flag, read from visColImporto.
    ''' </summary>
    Function _MostraColIMportoInVB() As Boolean

        VerificaEsistenzaFileConfigVB()
        myXmlConfigVB.Load(pathCartellaConfig() & ConfigXmlFileVB)


        Dim nodocasseCUG As XmlNode = myXmlConfigVB.DocumentElement

        For Each nodocasseCUG In nodocasseCUG.ChildNodes
            For Each cCUG As XmlNode In nodocasseCUG.ChildNodes
                If cCUG.Name = "visColImporto" Then
                    _MostraColIMportoInVB = cCUG.InnerText
                End If
            Next

        Next


    End Function

    ''' <summary>
    ''' Warehouse column flag, read from visColMagazzino.
    ''' </summary>
    Function _MostraColMagazzinoInVB() As Boolean

        VerificaEsistenzaFileConfigVB()
        myXmlConfigVB.Load(pathCartellaConfig() & ConfigXmlFileVB)


        Dim nodocasseCUG As XmlNode = myXmlConfigVB.DocumentElement

        For Each nodocasseCUG In nodocasseCUG.ChildNodes
            For Each cCUG As XmlNode In nodocasseCUG.ChildNodes
                If cCUG.Name = "visColMagazzino" Then
                    _MostraColMagazzinoInVB = cCUG.InnerText
                End If
            Next

        Next


    End Function

    ''' <summary>
    ''' Warehouse-movement flag, read from visColMovimentaMagazzino.
    ''' </summary>
    Function _MostraColMovimMagazzinoInVB() As Boolean

        VerificaEsistenzaFileConfigVB()
        myXmlConfigVB.Load(pathCartellaConfig() & ConfigXmlFileVB)


        Dim nodocasseCUG As XmlNode = myXmlConfigVB.DocumentElement

        For Each nodocasseCUG In nodocasseCUG.ChildNodes
            For Each cCUG As XmlNode In nodocasseCUG.ChildNodes
                If cCUG.Name = "visColMovimentaMagazzino" Then
                    _MostraColMovimMagazzinoInVB = cCUG.InnerText
                End If
            Next

        Next


    End Function

    ''' <summary>
    ''' Returns whether prices are shown VAT-inclusive, read from visPrezziIvati.
    ''' </summary>
    Function _MostralPrzIvatiInVB() As Boolean

        VerificaEsistenzaFileConfigVB()
        myXmlConfigVB.Load(pathCartellaConfig() & ConfigXmlFileVB)


        Dim nodocasseCUG As XmlNode = myXmlConfigVB.DocumentElement

        For Each nodocasseCUG In nodocasseCUG.ChildNodes
            For Each cCUG As XmlNode In nodocasseCUG.ChildNodes
                If cCUG.Name = "visPrezziIvati" Then
                    _MostralPrzIvatiInVB = cCUG.InnerText
                End If
            Next

        Next


    End Function

    ''' <summary>
    ''' Stores the sizes and colours flag. It neither creates the file nor adds the element, so it
    ''' relies on creaFileconfigVbanco or _MostraColTaglieColoriInVB having written
    ''' visColTaglieColori.
    ''' </summary>
    Sub _Agg_VIsColTaglieColori_VBanco(bitVisColTaglieColori As Boolean)


        myXmlConfigVB.Load(pathCartellaConfig() & ConfigXmlFileVB)

        Dim nodocasseCUG As XmlNode = myXmlConfigVB.DocumentElement
        For Each nodocasseCUG In nodocasseCUG.ChildNodes
            For Each cCUG As XmlNode In nodocasseCUG.ChildNodes
                If cCUG.Name = "visColTaglieColori" Then
                    cCUG.InnerText = bitVisColTaglieColori
                End If
            Next

            myXmlConfigVB.Save(pathCartellaConfig() & ConfigXmlFileVB)

        Next


    End Sub

    ''' <summary>
    ''' The value passed in, whatever its parameter name, is written to visFormRicercaTS, which
    ''' _MostraRicercaArticoliModTouch then returns as text.
    ''' </summary>
    Sub _AggiornaVisFormRicercaTS(bitVBSkIntero As Boolean)

        myXmlConfigVB.Load(pathCartellaConfig() & ConfigXmlFileVB)

        Dim nodocasseCUG As XmlNode = myXmlConfigVB.DocumentElement
        For Each nodocasseCUG In nodocasseCUG.ChildNodes
            For Each cCUG As XmlNode In nodocasseCUG.ChildNodes
                If cCUG.Name = "visFormRicercaTS" Then
                    cCUG.InnerText = bitVBSkIntero
                End If
            Next

            myXmlConfigVB.Save(pathCartellaConfig() & ConfigXmlFileVB)

        Next

    End Sub


    ''' <summary>
    ''' Stores the full-screen flag read by _MostraVBancoFullScreen; the element exists from file
    ''' creation, so no prior getter call is needed.
    ''' </summary>
    Sub _AggiornaVBSkIntero(bitVBSkIntero As Boolean)

        myXmlConfigVB.Load(pathCartellaConfig() & ConfigXmlFileVB)

        Dim nodocasseCUG As XmlNode = myXmlConfigVB.DocumentElement
        For Each nodocasseCUG In nodocasseCUG.ChildNodes
            For Each cCUG As XmlNode In nodocasseCUG.ChildNodes
                If cCUG.Name = "VBancoSkIntero" Then
                    cCUG.InnerText = bitVBSkIntero
                End If
            Next

            myXmlConfigVB.Save(pathCartellaConfig() & ConfigXmlFileVB)

        Next

    End Sub

    ''' <summary>
    ''' The code is stored exactly as passed, without trimming, so a caller passing "E " saves the
    ''' space, and only the getter trims it away.
    ''' </summary>
    Sub _AggiornaCodIvaRepSalumeria(CodIva As String)

        myXmlConfigVB.Load(pathCartellaConfig() & ConfigXmlFileVB)

        Dim nodocasseCUG As XmlNode = myXmlConfigVB.DocumentElement
        For Each nodocasseCUG In nodocasseCUG.ChildNodes
            For Each cCUG As XmlNode In nodocasseCUG.ChildNodes
                If cCUG.Name = "CodIva_RepSalumeriaVEMA" Then
                    cCUG.InnerText = CodIva
                End If
            Next

            myXmlConfigVB.Save(pathCartellaConfig() & ConfigXmlFileVB)

        Next

    End Sub


    ''' <summary>
    ''' Updates visColCodArt in every block and saves after each block.
    ''' </summary>
    Sub _AggVisColCodArt_VBanco(bitvisColCodArt As Boolean)


        myXmlConfigVB.Load(pathCartellaConfig() & ConfigXmlFileVB)

        Dim nodocasseCUG As XmlNode = myXmlConfigVB.DocumentElement
        For Each nodocasseCUG In nodocasseCUG.ChildNodes
            For Each cCUG As XmlNode In nodocasseCUG.ChildNodes
                If cCUG.Name = "visColCodArt" Then
                    cCUG.InnerText = bitvisColCodArt
                End If
            Next

            myXmlConfigVB.Save(pathCartellaConfig() & ConfigXmlFileVB)

        Next

    End Sub

    ''' <summary>
    ''' Writes visColCategoria, the same singular name _MostraColCategorieVB reads.
    ''' </summary>
    Sub _Agg_VisColCategorie_VBanco(bitvisColCategorie As Boolean)


        myXmlConfigVB.Load(pathCartellaConfig() & ConfigXmlFileVB)

        Dim nodocasseCUG As XmlNode = myXmlConfigVB.DocumentElement
        For Each nodocasseCUG In nodocasseCUG.ChildNodes
            For Each cCUG As XmlNode In nodocasseCUG.ChildNodes
                If cCUG.Name = "visColCategoria" Then
                    cCUG.InnerText = bitvisColCategorie
                End If
            Next

            myXmlConfigVB.Save(pathCartellaConfig() & ConfigXmlFileVB)

        Next

    End Sub

    ''' <summary>
    ''' Updates the price-list column flag in visColListini.
    ''' </summary>
    Sub _Agg_VisColListini_VBanco(bitVisColListini As Boolean)

        myXmlConfigVB.Load(pathCartellaConfig() & ConfigXmlFileVB)

        Dim nodocasseCUG As XmlNode = myXmlConfigVB.DocumentElement
        For Each nodocasseCUG In nodocasseCUG.ChildNodes
            For Each cCUG As XmlNode In nodocasseCUG.ChildNodes
                If cCUG.Name = "visColListini" Then
                    cCUG.InnerText = bitVisColListini
                End If
            Next

            myXmlConfigVB.Save(pathCartellaConfig() & ConfigXmlFileVB)

        Next

    End Sub
    ''' <summary>
    ''' Updates the first discount column flag, visColSc1.
    ''' </summary>
    Sub _Agg_VisColSc1_VBanco(bitVisColSc1 As Boolean)

        myXmlConfigVB.Load(pathCartellaConfig() & ConfigXmlFileVB)

        Dim nodocasseCUG As XmlNode = myXmlConfigVB.DocumentElement
        For Each nodocasseCUG In nodocasseCUG.ChildNodes
            For Each cCUG As XmlNode In nodocasseCUG.ChildNodes
                If cCUG.Name = "visColSc1" Then
                    cCUG.InnerText = bitVisColSc1
                End If
            Next

            myXmlConfigVB.Save(pathCartellaConfig() & ConfigXmlFileVB)

        Next

    End Sub
    ''' <summary>
    ''' Updates the second discount column flag, visColSc2.
    ''' </summary>
    Sub _Agg_VisColSc2_VBanco(bitVisColSc2 As Boolean)


        myXmlConfigVB.Load(pathCartellaConfig() & ConfigXmlFileVB)

        Dim nodocasseCUG As XmlNode = myXmlConfigVB.DocumentElement
        For Each nodocasseCUG In nodocasseCUG.ChildNodes
            For Each cCUG As XmlNode In nodocasseCUG.ChildNodes
                If cCUG.Name = "visColSc2" Then
                    cCUG.InnerText = bitVisColSc2
                End If
            Next

            myXmlConfigVB.Save(pathCartellaConfig() & ConfigXmlFileVB)

        Next

    End Sub
    ''' <summary>
    ''' Updates the third discount column flag, visColSc3.
    ''' </summary>
    Sub _Agg_VisColSc3_VBanco(bitVisColSc3 As Boolean)

        myXmlConfigVB.Load(pathCartellaConfig() & ConfigXmlFileVB)

        Dim nodocasseCUG As XmlNode = myXmlConfigVB.DocumentElement
        For Each nodocasseCUG In nodocasseCUG.ChildNodes
            For Each cCUG As XmlNode In nodocasseCUG.ChildNodes
                If cCUG.Name = "visColSc3" Then
                    cCUG.InnerText = bitVisColSc3
                End If
            Next

            myXmlConfigVB.Save(pathCartellaConfig() & ConfigXmlFileVB)

        Next

    End Sub
    ''' <summary>
    ''' Updates the purchase-price column flag, visColPrzAcq.
    ''' </summary>
    Sub _Agg_VisColPrzAcq_VBanco(bitVisColPrzAcq As Boolean)

        myXmlConfigVB.Load(pathCartellaConfig() & ConfigXmlFileVB)

        Dim nodocasseCUG As XmlNode = myXmlConfigVB.DocumentElement
        For Each nodocasseCUG In nodocasseCUG.ChildNodes
            For Each cCUG As XmlNode In nodocasseCUG.ChildNodes
                If cCUG.Name = "visColPrzAcq" Then
                    cCUG.InnerText = bitVisColPrzAcq
                End If
            Next

            myXmlConfigVB.Save(pathCartellaConfig() & ConfigXmlFileVB)

        Next

    End Sub
    ''' <summary>
    ''' Updates the stock column flag, visColGiacenza.
    ''' </summary>
    Sub _Agg_VisColGiacenza_VBanco(bitVisColGIacenza As Boolean)

        myXmlConfigVB.Load(pathCartellaConfig() & ConfigXmlFileVB)

        Dim nodocasseCUG As XmlNode = myXmlConfigVB.DocumentElement
        For Each nodocasseCUG In nodocasseCUG.ChildNodes
            For Each cCUG As XmlNode In nodocasseCUG.ChildNodes
                If cCUG.Name = "visColGiacenza" Then
                    cCUG.InnerText = bitVisColGIacenza
                End If
            Next

            myXmlConfigVB.Save(pathCartellaConfig() & ConfigXmlFileVB)

        Next

    End Sub
    ''' <summary>
    ''' Updates the amount column flag, visColImporto.
    ''' </summary>
    Sub _Agg_VisColImporto_VBanco(bitVisColImporto As Boolean)


        myXmlConfigVB.Load(pathCartellaConfig() & ConfigXmlFileVB)

        Dim nodocasseCUG As XmlNode = myXmlConfigVB.DocumentElement
        For Each nodocasseCUG In nodocasseCUG.ChildNodes
            For Each cCUG As XmlNode In nodocasseCUG.ChildNodes
                If cCUG.Name = "visColImporto" Then
                    cCUG.InnerText = bitVisColImporto
                End If
            Next

            myXmlConfigVB.Save(pathCartellaConfig() & ConfigXmlFileVB)

        Next

    End Sub
    ''' <summary>
    ''' Updates the warehouse column flag, visColMagazzino.
    ''' </summary>
    Sub _Agg_VIsColMagazzino_VBanco(bitVisColMagazzino As Boolean)

        myXmlConfigVB.Load(pathCartellaConfig() & ConfigXmlFileVB)

        Dim nodocasseCUG As XmlNode = myXmlConfigVB.DocumentElement
        For Each nodocasseCUG In nodocasseCUG.ChildNodes
            For Each cCUG As XmlNode In nodocasseCUG.ChildNodes
                If cCUG.Name = "visColMagazzino" Then
                    cCUG.InnerText = bitVisColMagazzino
                End If
            Next

            myXmlConfigVB.Save(pathCartellaConfig() & ConfigXmlFileVB)

        Next

    End Sub


    ''' <summary>
    ''' Updates visColMovimentaMagazzino, read back by _MostraColMovimMagazzinoInVB.
    ''' </summary>
    Sub _Agg_VisColMovimentaMag_VBanco(bitVisMovimentaMagazzino As Boolean)

        myXmlConfigVB.Load(pathCartellaConfig() & ConfigXmlFileVB)

        Dim nodocasseCUG As XmlNode = myXmlConfigVB.DocumentElement
        For Each nodocasseCUG In nodocasseCUG.ChildNodes
            For Each cCUG As XmlNode In nodocasseCUG.ChildNodes
                If cCUG.Name = "visColMovimentaMagazzino" Then
                    cCUG.InnerText = bitVisMovimentaMagazzino
                End If
            Next

            myXmlConfigVB.Save(pathCartellaConfig() & ConfigXmlFileVB)

        Next

    End Sub
    ''' <summary>
    ''' Updates visPrezziIvati, read back by _MostralPrzIvatiInVB.
    ''' </summary>
    Sub _Agg_VisPrezziIvati_VBanco(bitVisPrezziIvati As Boolean)

        myXmlConfigVB.Load(pathCartellaConfig() & ConfigXmlFileVB)

        Dim nodocasseCUG As XmlNode = myXmlConfigVB.DocumentElement
        For Each nodocasseCUG In nodocasseCUG.ChildNodes
            For Each cCUG As XmlNode In nodocasseCUG.ChildNodes
                If cCUG.Name = "visPrezziIvati" Then
                    cCUG.InnerText = bitVisPrezziIvati
                End If
            Next

            myXmlConfigVB.Save(pathCartellaConfig() & ConfigXmlFileVB)

        Next

    End Sub

    ''' <summary>
    ''' Stores the default payment method ID as text; any string is accepted, since nothing checks
    ''' that it is numeric.
    ''' </summary>
    Sub _Agg_ModPagPredefVB(strvalore As String)

        myXmlConfigVB.Load(pathCartellaConfig() & ConfigXmlFileVB)

        Dim nodocasseCUG As XmlNode = myXmlConfigVB.DocumentElement
        For Each nodocasseCUG In nodocasseCUG.ChildNodes
            For Each cCUG As XmlNode In nodocasseCUG.ChildNodes
                If cCUG.Name = "IDModPagamentoPredef" Then
                    ' Trimmed before storing, so the value saved matches what _PagamentoPredefVB
                    ' returns.
                    cCUG.InnerText = Trim(strvalore)
                End If
            Next

            myXmlConfigVB.Save(pathCartellaConfig() & ConfigXmlFileVB)

        Next

    End Sub
    ''' <summary>
    ''' Returns the default price list number. IDListinoPredefVB is not in a newly created file, so
    ''' the first call adds it with "1" and saves, then reads it back in the same pass.
    ''' </summary>
    Function _ListinoPredefCasseVBanco() As Integer


        VerificaEsistenzaFileConfigVB()
        myXmlConfigVB.Load(pathCartellaConfig() & ConfigXmlFileVB)

        Dim nodocasseCUG As XmlNode = myXmlConfigVB.DocumentElement

        For Each nodocasseCUG In nodocasseCUG.ChildNodes
            If VerificaEsistenzaNodo(nodocasseCUG, "IDListinoPredefVB") = False Then
                Dim filepath As String = pathCartellaConfig() & ConfigXmlFileVB
                Dim newElem As XmlNode = myXmlConfigVB.CreateNode(XmlNodeType.Element, "IDListinoPredefVB", "")
                ' Stored as text and converted to Integer when read; text that is not numeric
                ' would throw InvalidCastException there.
                newElem.InnerText = "1" 'Listino n° 1
                nodocasseCUG.AppendChild(newElem)
                myXmlConfigVB.Save(filepath)
            End If
            For Each cCUG As XmlNode In nodocasseCUG.ChildNodes
                If cCUG.Name = "IDListinoPredefVB" Then
                    ' The last matching block wins; with no children under the root, the function
                    ' returns 0.
                    _ListinoPredefCasseVBanco = cCUG.InnerText
                End If
            Next

        Next

    End Function


    ''' <summary>
    ''' Only changes an existing IDListinoPredefVB. On a fresh file, calling this with 3 before
    ''' _ListinoPredefCasseVBanco changes nothing, and the next read adds "1" and returns 1, so the
    ''' getter must run first.
    ''' </summary>
    Sub _AggListinoPredefCasseVBanco(intIDListino As Integer)

        myXmlConfigVB.Load(pathCartellaConfig() & ConfigXmlFileVB)

        Dim nodocasseCUG As XmlNode = myXmlConfigVB.DocumentElement
        For Each nodocasseCUG In nodocasseCUG.ChildNodes
            For Each cCUG As XmlNode In nodocasseCUG.ChildNodes
                If cCUG.Name = "IDListinoPredefVB" Then
                    ' The Integer is stored as its decimal text, for example 3 becomes "3".
                    cCUG.InnerText = intIDListino
                End If
            Next

            myXmlConfigVB.Save(pathCartellaConfig() & ConfigXmlFileVB)

        Next


    End Sub

End Module
