Imports System.Xml

''' <summary>
''' Sceglie le colonne visibili di una griglia. Il form chiamante scrive in Colonne.xml una voce per
''' ogni colonna della griglia (elemento col nome della griglia, attributi IDTipoDoc e Col, figli
''' Name, Index, HeaderText, Width, Visible), imposta IdTipoDocumento e strNomeDatagrid, chiama
''' PopolaDg con le colonne da non proporre (ID e colonne tecniche) e apre la finestra. Salva
''' scrive Visible nelle voci e lo applica subito alla griglia del form chiamante (Owner); il
''' chiamante rilegge il file (AggiornaPosizioneColonne) alla successiva apertura.
''' </summary>
Public Class ColonneDg

    Public IdTipoDocumento As Integer
    Public strNomeDatagrid As String

    Private Function PercorsoFile() As String
        Return pathCartellaConfig() & "\Colonne.xml"
    End Function

    Private Function PercorsoVoce(ByVal strColonna As String) As String
        Return "/ColonneDg/" & strNomeDatagrid & "[@IDTipoDoc='" & IdTipoDocumento & "' and @Col='" & strColonna & "']"
    End Function

    ''' <summary>
    ''' Elenca le voci di Colonne.xml della griglia e del tipo di documento, nell'ordine in cui
    ''' sono mostrate (Index), tranne quelle nominate in ColonneEscluse.
    ''' </summary>
    Public Sub PopolaDg(ByVal ColonneEscluse As String())
        dgColonne.Rows.Clear()
        If Not IO.File.Exists(PercorsoFile()) Then Exit Sub

        Dim xdoc As New XmlDocument
        xdoc.Load(PercorsoFile())
        Dim voci As New List(Of XmlNode)
        For Each voce As XmlNode In xdoc.SelectNodes("/ColonneDg/" & strNomeDatagrid & "[@IDTipoDoc='" & IdTipoDocumento & "']")
            Dim strCol As String = voce.Attributes("Col").Value
            If ColonneEscluse IsNot Nothing AndAlso Array.IndexOf(ColonneEscluse, strCol) >= 0 Then Continue For
            voci.Add(voce)
        Next
        voci.Sort(Function(a, b) DbInteger(TestoFiglio(a, "Index")).CompareTo(DbInteger(TestoFiglio(b, "Index"))))

        For Each voce As XmlNode In voci
            Dim strIntestazione As String = TestoFiglio(voce, "HeaderText")
            If Len2(strIntestazione) = 0 Then strIntestazione = voce.Attributes("Col").Value
            dgColonne.Rows.Add(voce.Attributes("Col").Value, strIntestazione, DbBoolean(TestoFiglio(voce, "Visible")))
        Next
    End Sub

    Private Function TestoFiglio(ByVal voce As XmlNode, ByVal strFiglio As String) As String
        Dim nodo As XmlNode = voce.SelectSingleNode(strFiglio)
        If nodo Is Nothing Then Return ""
        Return nodo.InnerText
    End Function

    Private Sub ColonneDg_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = IconaProgramma()
    End Sub

    ''' <summary>Un clic sulla casella la applica subito, senza attendere l'uscita dalla cella.</summary>
    Private Sub dgColonne_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dgColonne.CurrentCellDirtyStateChanged
        If dgColonne.IsCurrentCellDirty Then dgColonne.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click
        dgColonne.EndEdit()
        Dim xdoc As New XmlDocument
        xdoc.Load(PercorsoFile())

        Dim dgChiamante As DataGridView = Nothing
        If Owner IsNot Nothing Then
            Dim trovati As Control() = Owner.Controls.Find(strNomeDatagrid, True)
            If trovati.Length > 0 Then dgChiamante = TryCast(trovati(0), DataGridView)
        End If

        For Each riga As DataGridViewRow In dgColonne.Rows
            Dim strCol As String = SafeText(riga.Cells("colNome").Value)
            Dim bitVisibile As Boolean = DbBoolean(riga.Cells("colVisibile").Value)
            Dim voce As XmlNode = xdoc.SelectSingleNode(PercorsoVoce(strCol))
            If voce Is Nothing Then Continue For
            Dim nodoVisibile As XmlNode = voce.SelectSingleNode("Visible")
            If nodoVisibile Is Nothing Then
                nodoVisibile = xdoc.CreateElement("Visible")
                voce.AppendChild(nodoVisibile)
            End If
            nodoVisibile.InnerText = bitVisibile.ToString
            If dgChiamante IsNot Nothing AndAlso dgChiamante.Columns.Contains(strCol) Then dgChiamante.Columns(strCol).Visible = bitVisibile
        Next
        xdoc.Save(PercorsoFile())

        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub btnEsci_Click(sender As Object, e As EventArgs) Handles btnEsci.Click
        Close()
    End Sub

End Class
