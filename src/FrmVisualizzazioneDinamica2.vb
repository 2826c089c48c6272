Imports System.IO
Imports System.Xml
Imports System.Xml.XPath


Partial Public Class FrmVisualizzazioneDinamica2


#Region "GESTIONE DEI FILE XML"

    'per l'inserimento dati si utilizza: tblconfigurazione_grigle

    Private Sub leggi_nodi_singolo_XML()

        Dim comando As String
        Dim idGriglia As String, nomeGriglia As String
        ' SelectSingleNode returns only the first t element under tblconfigurazione_grigle, and
        ' that element's children are the grid rows looped over below.
        comando = "tblconfigurazione_grigle/t"

        ' CARICAMENTO DELLE GRIGLIE XML

        'TAG TOP 1 NODO PRINCIPALE
        Dim mainNode = myXMLManager_parametriGriglia.SelectSingleNode(comando)
        If mainNode IsNot Nothing Then

        For Each XMLRow As XmlNode In mainNode

            ' Each pass overwrites both variables. After the loop idGriglia holds the last row's
            ' first attribute, and that id alone chooses the layout read next.
            idGriglia = XMLRow.Attributes(0).Value
            nomeGriglia = XMLRow.ChildNodes(0).InnerXml


        Next

        End If

        ' DDL DEI PARAMETRI COMPONENTI LA GRIGLIA 
        comando = "dataset/tab/" & idGriglia & "/t"

        'TAG TOP 1 NODO PRINCIPALE
        mainNode = myXMLManager_parametriGriglia.SelectSingleNode(comando)
        ' The id is used as an element name inside the path, so it must form a valid XPath step.
        ' For example, id g7 gives dataset/tab/g7/t.
        If mainNode IsNot Nothing Then

        For Each XMLRow As XmlNode In mainNode

            XMLgriglia.Append(XMLRow.ChildNodes(0).InnerXml)

        Next

        End If


    End Sub

    ''' <summary>
    ''' Reads the grid configuration file into a four-column DataTable. It adds one row per
    ''' grandchild of each grid node, but fills every row from the grid node itself, so a grid with
    ''' three children yields three rows.
    ''' </summary>
    Private Sub leggi_coppia_nodi()

        ' GESTIONE DELL'INSERIMENTO DEI PARAMETRI DEL LFAYOUT DELLE GRIGLIE XML
        Dim myxmlDoc As New System.Xml.XmlDocument

        ' The path is plain string concatenation, so AppFolderPath must already end with a path
        ' separator.
        myxmlDoc.Load(AppFolderPath & nome_file_config_extGrid)


        Dim nodo As XmlNode
        Dim listaNomiNODI_column As XmlNodeList

        Dim mydatatable As New DataTable

        listaNomiNODI_column = myxmlDoc.SelectNodes("tblconfigurazione_grigle")

        ' ID griglia is typed Int32, so the first attribute of each grid node must be an integer
        ' when it is stored.
        mydatatable.Columns.Add("ID griglia", GetType(System.Int32))
        mydatatable.Columns.Add("Nome griglia", GetType(System.String))
        mydatatable.Columns.Add("Conta dettaglio", GetType(System.String))
        mydatatable.Columns.Add("Dettaglio", GetType(System.String))


        For Each nodo In listaNomiNODI_column
            ' nodo1 and nodo2 are untyped, so childnodes and value are resolved by late binding at
            ' run time.
            For Each nodo1 In nodo.ChildNodes

                For Each nodo2 In nodo1.childnodes

                    Dim riga As DataRow = mydatatable.NewRow()
                    riga.Item(0) = nodo1.Attributes(0).value
                    riga.Item(1) = nodo1.ChildNodes(0).Value
                    riga.Item(2) = nodo1.ChildNodes(1).Value

                    mydatatable.Rows.Add(riga)


                Next
            Next

        Next

        Dim dws As DataView
        dws = mydatatable.DefaultView
        dws.Sort = "[ID griglia] DESC"


    End Sub

#End Region

End Class
