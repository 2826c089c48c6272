Imports System.Xml

Partial Module Mod_CreaFileConfig



#Region "LOADER_CONFIGURAZIONI"

#Region "LOADER_BIG_TABLE"
  'COLORE PULSANTI PANNELLO DI NAVIGAZIONE
  Public Sub _Agg_ForeColorPulsantePannello(strvalore As String)
    ' Only elements already in the file are updated. A missing ForeColorPulsantePannello element
    ' is not created here, so the call then changes nothing.
    CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
    Dim nodeRoot As XmlNode = myXmlConfig.DocumentElement()
    ' Reuses nodeRoot to walk each section element directly under the document root, then searches
    ' that section's children for the setting.
    For Each nodeRoot In nodeRoot.ChildNodes
      For Each node As XmlNode In nodeRoot.ChildNodes
        If node.Name = "ForeColorPulsantePannello" Then
          node.InnerText = Trim(strvalore)
        End If
      Next
      ' The file is written once for every section visited, after that section's matching elements
      ' are updated.
      SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
    Next

  End Sub


#Region "COSTANTI DATA GRID"

  'COLORE SFONDO RIGHE DATAGRID DETTAGLI
  Public Function _BackColorDgDettagli(parametro As String) As String
    ' Runs before loading so that the file exists to be read.
    VerificaEsistenzaFileConfig()
    CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
    Dim valore As String
    Dim nodeRoot As XmlNode = myXmlConfig.DocumentElement()
    For Each nodeRoot In nodeRoot.ChildNodes
      ' Each section lacking the requested element gets one with a default value, so the search
      ' just below, within the same section, then finds it.
      If VerificaEsistenzaNodo(nodeRoot, parametro) = False Then
        Dim strFileDestinazione As String = pathCartellaConfig() & ConfigXmlFile
        Dim newNode As XmlNode = myXmlConfig.CreateNode(XmlNodeType.Element, parametro, "")
        ' ColSfondoDGDettagli gets one default text and any other parametro gets the other.
        If parametro = "ColSfondoDGDettagli" Then
          newNode.InnerText = "-657931"
        Else
          newNode.InnerText = "-460545"
        End If
        nodeRoot.AppendChild(newNode)
        SalvaConfigGeneraleSicuro(myXmlConfig, strFileDestinazione)
      End If
      For Each node As XmlNode In nodeRoot.ChildNodes
        If node.Name = parametro Then
          ' If several sections hold the element, the last one visited wins. valore stays Nothing
          ' when the root has no sections.
          valore = Trim(node.InnerText)
        End If
      Next
    Next
    Return valore
  End Function


  ''' <summary>
  ''' Overwrites every matching element across all sections with the trimmed value. Elements not
  ''' already present stay absent.
  ''' </summary>
  Public Sub _Agg_BackColorDgDettagli(parametro As String, strvalore As String)
    CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
    Dim nodeRoot As XmlNode = myXmlConfig.DocumentElement()
    For Each nodeRoot In nodeRoot.ChildNodes
      For Each node As XmlNode In nodeRoot.ChildNodes
        If node.Name = parametro Then
          node.InnerText = Trim(strvalore)
        End If
      Next
      SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
    Next
  End Sub

  'DIMENSIONE COLONNE DATAGRID DETTAGLI
  Public Function _DimColIndgDettagli(nomeCol As String, intIDTipoDoc As Integer) As Integer
    VerificaEsistenzaFileConfig()
    CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
    Dim intWidth As Integer
    Dim nodeRoot As XmlNode = myXmlConfig.DocumentElement()
    For Each nodeRoot In nodeRoot.ChildNodes
      ' Element names join the column and document type, so "Descrizione" with type 3 looks up
      ' "Descrizione_3" and creates it with default 260 when missing.
      If VerificaEsistenzaNodo(nodeRoot, nomeCol & "_" & intIDTipoDoc) = False Then
        Dim strFileDestinazione As String = pathCartellaConfig() & ConfigXmlFile
        Dim newNode As XmlNode = myXmlConfig.CreateNode(XmlNodeType.Element, nomeCol & "_" & intIDTipoDoc, "")
        ' The integer width is stored as its text form, so an unknown column name stores "0".
        newNode.InnerText = DimPredefColonneDgDettagli(nomeCol)
        nodeRoot.AppendChild(newNode)
        SalvaConfigGeneraleSicuro(myXmlConfig, strFileDestinazione)
      End If
      For Each node As XmlNode In nodeRoot.ChildNodes
        If node.Name = nomeCol & "_" & intIDTipoDoc Then
          ' CInt throws if the stored text is not numeric, so edited values must stay whole
          ' numbers.
          intWidth = CInt(node.InnerText)
        End If
      Next
    Next
    ' Returns 0 when the root has no section to hold the element.
    Return intWidth
  End Function

  'DIMENSIONI PREDEFINITE PER COLONNE DATAGRID DETTAGLI
  Public Function DimPredefColonneDgDettagli(nomeColonna As String) As Integer
    ' Matching is exact against the listed names, including case and accented letters, so
    ' "Categoria" does not match "categoria".
    Dim intWidth As Integer

    Select Case nomeColonna

      Case "CodArticolo"
        intWidth = 80
      Case "Descrizione"
        intWidth = 260
      Case "categoria"
        intWidth = 100
      Case "AliquotaIVA"
        intWidth = 120
      Case "ModListino"
        intWidth = 100
      Case "StoricoPrezzi"
        intWidth = 100
      Case "CentroDiCosto"
        intWidth = 100
      Case "colTipoConto"
        intWidth = 100
      Case "Magazzino"
        intWidth = 130
      Case "ScaricaMagazzino"
        intWidth = 110
      Case "NumColli"
        intWidth = 55
      Case "Quantità"
        intWidth = 50
      Case "UnitàM"
        intWidth = 40
      Case "Sconto1"
        intWidth = 40
      Case "Sconto2"
        intWidth = 40
      Case "Sconto3"
        intWidth = 40
      Case "Provv"
        intWidth = 100
      Case "Colore"
        intWidth = 80
      Case "Taglia"
        intWidth = 60

    End Select

    ' Any name not listed falls through and returns 0.
    Return intWidth
  End Function


  Public Sub _Agg_DimColIndgDettagli(parametro As String, intIDTipoDOc As Integer, intWidth As Integer)
    CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
    Dim nodeRoot As XmlNode = myXmlConfig.DocumentElement()
    For Each nodeRoot In nodeRoot.ChildNodes
      For Each node As XmlNode In nodeRoot.ChildNodes
        If node.Name = parametro & "_" & intIDTipoDOc Then
          ' The integer is converted to text on assignment. Only existing elements are changed, so
          ' the width must first have been read once to create the element.
          node.InnerText = intWidth
        End If
      Next
      ' Saved after each section, as in the other update methods.
      SalvaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
    Next
  End Sub


#End Region
#Region "COSTANTI DATA GRID ANAGRAFICA"


  'DIMENSIONE COLONNE DATAGRID ANAGRAFICA
  Public Function _DimColInAnagrafica(nomeCol As String, nomeForm As String) As Integer
    VerificaEsistenzaFileConfig()
    CaricaConfigGeneraleSicuro(myXmlConfig, pathCartellaConfig() & ConfigXmlFile)
    Dim intWidth As Integer
    Dim nodeRoot As XmlNode = myXmlConfig.DocumentElement()
    For Each nodeRoot In nodeRoot.ChildNodes
      ' Same lookup-or-create pattern as the details grid, keyed by form name instead of document
      ' type: column "Col" on form "Form1" becomes element "Col_Form1".
      If VerificaEsistenzaNodo(nodeRoot, nomeCol & "_" & nomeForm) = False Then
        Dim strFileDestinazione As String = pathCartellaConfig() & ConfigXmlFile
        Dim newNode As XmlNode = myXmlConfig.CreateNode(XmlNodeType.Element, nomeCol & "_" & nomeForm, "")
        ' The default width depends on both the column and the form name.
        newNode.InnerText = DimPredefCol_Anagrafica(nomeCol, nomeForm)
        nodeRoot.AppendChild(newNode)
        SalvaConfigGeneraleSicuro(myXmlConfig, strFileDestinazione)
      End If
      For Each node As XmlNode In nodeRoot.ChildNodes
        If node.Name = nomeCol & "_" & nomeForm Then
          intWidth = CInt(node.InnerText)
        End If
      Next
    Next
    Return intWidth
  End Function


#End Region

#End Region

#End Region
End Module
