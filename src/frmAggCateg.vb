''' <summary>
''' Sposta in una categoria del negozio web gli articoli scelti in OrdiniWeb (CollElemSelezionati, gli
''' IDArticolo locali). Sul web un articolo sta nella categoria (Categorie del servizio ordini web) la
''' cui categoria locale (IDCategLocale) è la sua IDcategorie, e la sincronizzazione manda la
''' IDcategorie dell'archivio: per questo l'articolo prende la categoria locale collegata sia
''' nell'archivio sia, se è già pubblicato (trovato per codice), sul web.
''' </summary>
Public Class frmAggCateg

    ''' <summary>IDArticolo locali degli articoli selezionati.</summary>
    Public CollElemSelezionati As Collection
    ''' <summary>
    ''' Proxy of the web ordering service: the category list, the article lookup by code and the web
    ''' update all go through it, while cl works on the local archive.
    ''' </summary>
    Private cloud As New Global.ObveVik.cloud.teldadex.www.Service1

    Private Sub frmAggCateg_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        ' A null CollElemSelezionati counts as zero, which leaves btnAssegna disabled at the end
        ' of Load, so the click handler never loops over a missing collection.
        Dim intNum As Integer = If(CollElemSelezionati Is Nothing, 0, CollElemSelezionati.Count)
        lblNumArticoli.Text = "Articoli selezionati: " & intNum
        lblEsito.Text = ""
        Try
            ' The LEFT OUTER JOIN keeps web categories that have no parent menu, with an empty
            ' Menu column, and the rows follow the menu order first and then the category order.
            Dim dt As DataTable = DlgTabellaSemplice.PrimaTabella(cloud._Dataset("SELECT Categorie.idCategWeb, Categorie.IDCategLocale, MenuPrincipale.name AS Menu, Categorie.nomeCateg AS Categoria " &
                                                                                 "FROM Categorie LEFT OUTER JOIN MenuPrincipale ON MenuPrincipale.idname = Categorie.idMenuPadre " &
                                                                                 "ORDER BY MenuPrincipale.indice, Categorie.indice", "Categorie"))
            dt.Columns.Add("CategoriaLocale", GetType(String))
            For Each rw As DataRow In dt.Rows
                ' Runs one local query for each web category, to show the name of the linked local
                ' category next to it.
                rw("CategoriaLocale") = Trim(SafeText(cl.sqlScalar_str("SELECT categoria FROM CATEGORIE WHERE IDcategorie = '" & DbInteger(rw("IDCategLocale")) & "'")))
            Next
            dgCategorie.DataSource = dt
            ColonneGriglia(dgCategorie, "Menu", "Menu", "Categoria", "Categoria web", "CategoriaLocale", "Categoria locale")
        Catch ex As Exception
            ' If the service fails, the grid stays unbound, but Load still enables the button from
            ' the article count, so a click then stops at the missing current row.
            MessageBox.Show("Categorie web non disponibili." & vbCrLf & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        btnAssegna.Enabled = intNum > 0
    End Sub

    Private Sub btnAssegna_Click(sender As Object, e As EventArgs) Handles btnAssegna.Click
        If dgCategorie.CurrentRow Is Nothing Then
            MessageBox.Show("Scegliere la categoria.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim intIDCategLocale As Integer = DbInteger(dgCategorie.CurrentRow.Cells("IDCategLocale").Value)
        ' Zero means the web category has no local link, so nothing is changed rather than give
        ' the articles a category the synchronisation could not map back.
        If intIDCategLocale = 0 Then
            MessageBox.Show("La categoria web non è collegata a una categoria locale: collegarla prima dalla modifica della categoria.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim intAggiornati, intPubblicati As Integer
        Try
            Me.Cursor = Cursors.WaitCursor
            For Each idArt As Object In CollElemSelezionati
                Dim intIDArt As Integer = DbInteger(idArt)
                ' The local update is counted for every article before the web is consulted, so an
                ' article that is missing from the web still counts as updated.
                cl._sql_comando("UPDATE ARTICOLI SET IDcategorie = '" & intIDCategLocale & "' WHERE IDArticolo = '" & intIDArt & "'")
                intAggiornati += 1
                Dim strCodice As String = Trim(SafeText(cl.sqlScalar_str("SELECT CodiceArticolo FROM ARTICOLI WHERE IDArticolo = '" & intIDArt & "'")))
                ' An article without a code cannot be matched on the web, so it is changed only in
                ' the archive.
                If strCodice.Length = 0 Then Continue For
                ' Matching is by code. If the code appears on more than one web row, the UPDATE
                ' changes all of them but counts the article once.
                If cloud._scalar_int("SELECT COUNT(*) FROM ARTICOLI WHERE CodiceArticolo = '" & Apici(strCodice) & "'") > 0 Then
                    cloud._sqlCommand("UPDATE ARTICOLI SET IDcategorie = " & intIDCategLocale & " WHERE CodiceArticolo = '" & Apici(strCodice) & "'")
                    intPubblicati += 1
                End If
            Next
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show("Errore durante l'aggiornamento delle categorie." & vbCrLf & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        lblEsito.Text = "Articoli aggiornati: " & intAggiornati & ", di cui già pubblicati sul web: " & intPubblicati
    End Sub

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

End Class
