' Builds the article list's search query from the form's filter controls and reloads the grid,
' either in full or one 100-row page at a time, optionally joined to the prices of the list chosen
' in cmbListino. FiltraRecord collects ordinary filters in one builder and code filters in
' another. It keeps the combined condition in strCondizWhereFiltrati and the finished query in
' strStringaSQL, and hands both fragments to LoadData. The link handlers each need a non-empty
' grid and a Yes before running stock, price or supplier updates, then refilter. The bottom
' buttons close the form, delete checked articles, copy them to other archives, and open the print
' and export menus above the button bar.
Imports System.Data.SqlClient
Imports System.Text

Partial Public Class Elenco_Articoli
    Inherits Form

    ''' <summary>
    ''' Every condition appended here starts with " AND " because it is placed after "WHERE 1=1" or
    ''' inside "(1=1 ...)". An empty builder therefore still gives a valid query that returns every
    ''' article.
    ''' </summary>
    Sub FiltraRecord()

        ' strConSeleziona holds conditions every match must meet. The code-field conditions go to
        ' strCodicI instead, so they can sit in a group that also accepts a match on the replaced
        ' code.
        Dim strConSeleziona As New StringBuilder

        ' The supplier filter needs both text in the name box and a supplier ID other than "0".
        ' The ID is compared as quoted text.
        If Len2(txtCercaXNominativo.Text) <> 0 And Not txtIDFornitore.Text = "0" Then
            strConSeleziona.Append(" AND A.IDAnagraficaFornitore = '" & Trim(Apici(txtIDFornitore.Text)) & "'")
        End If

        ' txtIDCategoria must be set here, before the category condition further down reads it. An
        ' empty combo gives "0", which turns that condition off.
        If Len2(cmbCategoria.Text) = 0 Then
            txtIDCategoria.Text = "0"
        Else
            ' The selected category ID is converted to Int32 and stored as text in the hidden ID
            ' box.
            txtIDCategoria.Text = Convert.ToInt32(cmbCategoria.SelectedValue)
        End If


        ' The type ID is looked up even for "Visualizza Tutti", but only other choices add a
        ' condition.
        Dim IDTipoArt As Integer = RIcavaIDTipologiaArt(Trim(cmbTipologiaArticolo.Text))
        If Not cmbTipologiaArticolo.Text = "Visualizza Tutti" Then
            strConSeleziona.Append(" AND A.IDTipologiaArticolo = " & IDTipoArt)
        End If

        ' The grey placeholder "Ricerca..." is skipped, so only black text counts as a search. For
        ' "vite", starts-with gives LIKE 'vite%' and otherwise LIKE '%vite%'.
        If Not txtDescrizione.Text = "Ricerca..." And txtDescrizione.ForeColor = Color.Black Then
            If Not Trim(txtDescrizione.Text) = String.Empty Then
                If opzCheiniziaPerDescr.Checked = True Then
                    strConSeleziona.Append(" AND A.Descrizione LIKE '" & Trim(Apici(txtDescrizione.Text)) & "%'")
                Else
                    strConSeleziona.Append(" AND A.Descrizione LIKE '%" & Trim(Apici(txtDescrizione.Text)) & "%'")
                End If
            End If
        End If

        ' A barcode that resolves to an article ID filters on that exact ID. When the lookup
        ' returns 0, the text is matched against A.Barcode as a prefix or a substring, depending
        ' on the barcode option.
        If Not Trim(txtBarcode.Text) = String.Empty Then
            Dim IDArt As Integer = RecuperaIDArtDaBarcode(Trim(txtBarcode.Text))
            If Not IDArt = 0 Then 'ho ricavato l'IDArticolo
                strConSeleziona.Append($" AND A.IDArticolo = {IDArt} ")
            Else
                If opzCheIniziaPerBarcode.Checked = True Then
                    strConSeleziona.Append(" AND A.Barcode LIKE '" & Trim(Apici(txtBarcode.Text)) & "%'")
                Else : strConSeleziona.Append(" AND A.Barcode LIKE '%" & Trim(Apici(txtBarcode.Text)) & "%'")
                End If
            End If
        End If


        ' Reads the ID set at the start of the method; "0" or an empty combo adds nothing.
        If Len2(cmbCategoria.Text) <> 0 And Not txtIDCategoria.Text = "0" Then
            strConSeleziona.Append(" AND A.IDcategorie = '" & Trim(txtIDCategoria.Text) & "'")
        End If

        ' CStr(True) gives "True", so the condition compares Assemblato with the string 'True'.
        ' With the option off, assembled and plain articles both show.
        If opzVisAssemblati.Checked = True Then 'se è checcato "visualizza assembalti" 
            Dim bitAss As Boolean
            bitAss = True
            strConSeleziona.Append(" AND A.Assemblato = '" & CStr(bitAss) & "'")
        End If


        ' codiciCodArtsostituiti becomes an OR branch, so an article also matches when its
        ' CodiceArtSostituito matches the typed code. The branch copies strConSeleziona as it
        ' stands at that point, so conditions appended later (vehicle and article brand) are not
        ' repeated inside it.
        Dim codiciCodArtsostituiti As String = String.Empty
        Dim strCodicI As New StringBuilder

        ' Same placeholder rule as the description: only black, non-blank text is used.
        If Not txtCodArticolo.Text = "Ricerca..." And txtCodArticolo.ForeColor = Color.Black Then
            If Not Trim(txtCodArticolo.Text) = String.Empty Then

                ' The three option buttons choose prefix, substring or exact match. If none is
                ' checked, neither the code condition nor the OR branch is added.
                If Me.opzCheIniziaPerCodArt.Checked = True Then
                    strCodicI.Append(" AND A.CodiceArticolo LIKE '" & Trim(Apici(txtCodArticolo.Text)) & "%'")
                    'aggiungo anche il codice articolo sostituito
                    codiciCodArtsostituiti = " OR (A.CodiceArtSostituito LIKE '" & Trim(Apici(txtCodArticolo.Text)) & "%'" & strConSeleziona.ToString.Substring(0) & ")"

                ElseIf Me.opzCheContieneCodArt.Checked = True Then
                    strCodicI.Append(" AND A.CodiceArticolo LIKE '%" & Trim(Apici(txtCodArticolo.Text)) & "%'")
                    'aggiungo anche il codice articolo sostituito
                    codiciCodArtsostituiti = " OR (A.CodiceArtSostituito LIKE '%" & Trim(Apici(txtCodArticolo.Text)) & "%'" & strConSeleziona.ToString.Substring(0) & ")"

                ElseIf Me.opzUgualeACodArt.Checked = True Then
                    strCodicI.Append(" AND A.CodiceArticolo = '" & Trim(Apici(txtCodArticolo.Text)) & "'")
                    'aggiungo anche il codice articolo sostituito
                    codiciCodArtsostituiti = " OR (A.CodiceArtSostituito = '" & Trim(Apici(txtCodArticolo.Text)) & "'" & strConSeleziona.ToString.Substring(0) & ")"
                End If
            End If

        End If

        ' The multiple code reuses the article-code match options and is not screened for
        ' placeholder text, so any non-blank text filters. With no option checked it is ignored.
        If Not Trim(txtCodMultiplo.Text) = String.Empty Then

            If Me.opzCheIniziaPerCodArt.Checked = True Then
                strCodicI.Append(" AND A.CodiceMultiplo LIKE '" & Trim(Apici(txtCodMultiplo.Text)) & "%'")
            ElseIf Me.opzCheContieneCodArt.Checked = True Then
                strCodicI.Append(" AND A.CodiceMultiplo LIKE '%" & Trim(Apici(txtCodMultiplo.Text)) & "%'")
            ElseIf Me.opzUgualeACodArt.Checked = True Then
                strCodicI.Append(" AND A.CodiceMultiplo = '" & Trim(Apici(txtCodMultiplo.Text)) & "'")
            End If
        End If


        ' Both brand filters test equality with the trimmed combo text and only enter
        ' strConSeleziona, outside the replaced-code branch.
        If Len2(cmbMarcaVeicolo.Text) <> 0 Then  'aggiungo la marca veicolo
            strConSeleziona.Append(" AND A.Marca = '" & Trim(Apici(cmbMarcaVeicolo.Text)) & "'")
        End If

        If Len2(cmbMarcaArticolo.Text) <> 0 Then  'aggiungo la marca articolo
            strConSeleziona.Append(" AND A.MarcaArticolo = '" & Trim(Apici(cmbMarcaArticolo.Text)) & "'")
        End If


        ' With category 5 and code "AB" as a prefix, the result is "AND A.IDcategorie = '5' AND
        ' (1=1 AND A.CodiceArticolo LIKE 'AB%' OR (A.CodiceArtSostituito LIKE 'AB%' AND
        ' A.IDcategorie = '5'))". AND binds before OR, so either code match qualifies.
        strCondizWhereFiltrati = Trim(strConSeleziona.ToString & " AND (1=1 " & strCodicI.ToString & codiciCodArtsostituiti & ")")


        'FILTRO  Sensa paginazione
        Dim strSQLSenzaPaginazione As String = String.Empty
        ' Without paging, all matching rows are read in one query ordered by description. The
        ' column named by _nomeCol carries each article's saved selection mark, which the grid's
        ' check column writes.
        If Me.chkAttivaPaginazione.Checked = False Then 'paginazione disattivata 
            If Me._bitMostraPrezziListini = False Then 'non devo far vedere i prezzi di listino
                strSQLSenzaPaginazione = "SELECT A.IDArticolo, A.CodiceArticolo, A.MarcaArticolo, A.Marca, A.Modello, A.CodiceMultiplo, A.IDcategorie, " &
                                            $"CATEGORIE.categoria, A.Descrizione, A.UM, A.PrezzoFornitore, A.PrezzoFornitoreIvato, A.IDCodiceIva, A.IDAnagraficaFornitore, " &
                                            $"A.NoteArticolo, A.UltimoFornitore, A.Barcode, A.Assemblato, A.{_nomeCol}, A.QtàMinima, A.Provvigione, A.QtàDisponibile, A.CostoMedio, " &
                                            $"A.CodiceArtSostituito, A.IDTipologiaArticolo, A.AliquotaIva, A.Finitura, A.CodFinitura, A.Misure, A.Sc1Art, A.Sc2Art, A.Sc3Art, A.PrzAcqScontato, A.PrzAcqScontatoIvato, A.CodiceFornitore " &
                                                  "FROM  ARTICOLI A " &
                                         "LEFT OUTER JOIN CATEGORIE ON A.IDcategorie = CATEGORIE.IDcategorie " &
                                         "WHERE 1=1 " & strConSeleziona.ToString.Substring(0) & " AND (1=1 " & strCodicI.ToString.Substring(0) & codiciCodArtsostituiti & ") " &
                                         "ORDER BY A.Descrizione"
            Else
                ' The list ID sits in the join's ON clause, not in WHERE, so articles with no
                ' price in that list still appear, with empty price columns.
                Dim numIDListinoCorrente As Integer = cmbListino.SelectedValue
                strSQLSenzaPaginazione = "SELECT A.IDArticolo, A.CodiceArticolo, A.CodiceMultiplo, A.MarcaArticolo, A.Marca, A.Modello, A.IDcategorie, " &
                                         $"CATEGORIE.categoria, A.Descrizione, A.UM, A.PrezzoFornitore, A.PrezzoFornitoreIvato, A.IDCodiceIva, A.IDAnagraficaFornitore, " &
                                         $"A.NoteArticolo, A.UltimoFornitore, A.Barcode, A.Assemblato, A.{_nomeCol}, A.QtàMinima, A.Provvigione, A.QtàDisponibile, A.CostoMedio, " &
                                         $"A.CodiceArtSostituito, A.IDTipologiaArticolo, A.AliquotaIva, A.Finitura, A.CodFinitura, A.Misure, A.Sc1Art, A.Sc2Art, A.Sc3Art, A.PrzAcqScontato, A.PrzAcqScontatoIvato, A.CodiceFornitore, " &
                                         "TabListiniPrezzi.Prezzo, TabListiniPrezzi.PrezzoIvato, TabListiniPrezzi.IDListino " &
                                                  "FROM  ARTICOLI A " &
                                         "LEFT OUTER JOIN TabListiniPrezzi ON A.IDArticolo = TabListiniPrezzi.IDArticolo AND TabListiniPrezzi.IDListino = " & numIDListinoCorrente & " " &
                                         "LEFT OUTER JOIN CATEGORIE ON A.IDcategorie =CATEGORIE.IDcategorie " &
                                         "WHERE 1=1 " & strConSeleziona.ToString.Substring(0) & " AND (1=1 " & strCodicI.ToString.Substring(0) & codiciCodArtsostituiti & ") " &
                                         "ORDER BY A.Descrizione"
            End If

        Else
            'FILTRO  CON paginazione
            Dim itemA, itemB As Integer
            ' Page p covers rows (p-1)*100+1 to p*100; page 3 gives 201 to 300. The label text is
            ' converted to a number implicitly.
            itemA = CInt(Me.lblPageStart.Text * 100 - 100 + 1)
            itemB = CInt(Me.lblPageStart.Text * 100)

            If Me._bitMostraPrezziListini = False Then 'non devo far vedere i prezzi di listino
                ' ROW_NUMBER runs over the filtered rows ordered by description, so the page
                ' window follows the same order as the unpaged list. This branch returns every
                ' ARTICOLI column (A.*) plus RowNum.
                strSQLSenzaPaginazione = "WITH Results_CTE AS
            (
                SELECT A.*, CATEGORIE.categoria,  ROW_NUMBER() OVER (ORDER BY A.Descrizione) AS RowNum
                FROM ARTICOLI A
                LEFT OUTER JOIN CATEGORIE ON A.IDcategorie = CATEGORIE.IDcategorie            
                WHERE 1=1  " & strConSeleziona.ToString.Substring(0) & " AND (1=1 " & strCodicI.ToString.Substring(0) & codiciCodArtsostituiti & ") )
            
                SELECT *
                FROM Results_CTE
                 WHERE RowNum BETWEEN " & itemA & " AND " & itemB & " 
                ORDER BY RowNum
                "
            Else
                ' As in the unpaged query, the list ID filters the join, not the rows, so unpriced
                ' articles stay in the page.
                Dim numIDListinoCorrente As Integer = cmbListino.SelectedValue
                strSQLSenzaPaginazione = "WITH Results_CTE AS
            (
                SELECT A.*, CATEGORIE.categoria,TabListiniPrezzi.Prezzo, TabListiniPrezzi.PrezzoIvato, TabListiniPrezzi.IDListino,  ROW_NUMBER() OVER (ORDER BY A.Descrizione) AS RowNum
                FROM ARTICOLI A
                LEFT OUTER JOIN CATEGORIE ON A.IDcategorie = CATEGORIE.IDcategorie
                LEFT OUTER JOIN  TabListiniPrezzi ON A.IDArticolo = TabListiniPrezzi.IDArticolo AND TabListiniPrezzi.IDListino = " & numIDListinoCorrente & "
                WHERE 1=1  " & strConSeleziona.ToString.Substring(0) & " AND (1=1 " & strCodicI.ToString.Substring(0) & codiciCodArtsostituiti & ") )
            
                SELECT *
                FROM Results_CTE
                 WHERE RowNum BETWEEN " & itemA & " AND " & itemB & " 
                ORDER BY RowNum
                "
            End If

        End If

        ' LoadData receives the finished query and also both condition fragments separately.
        LoadData(strSQLSenzaPaginazione, strConSeleziona.ToString.Substring(0), strCodicI.ToString.Substring(0))

        ' strStringaSQL keeps the exact query just built, page window included.
        strStringaSQL = strSQLSenzaPaginazione

        ' Counted from dgArticolo after LoadData, not from the database.
        Me.txtArtFiltrati.Text = Convert.ToInt32(dgArticolo.RowCount)
        Me.txtGiacTotaleArt.Text = Convert.ToString(contaGiacenzaArt())


    End Sub

    ''' <summary>
    ''' Pages hold 100 rows. "/" divides as floating point and Math.Ceiling rounds up, so 250 rows
    ''' give 3 pages and 0 rows give 0.
    ''' </summary>
    Private Sub CountRows(ByVal sql As String, ByVal connString As String)
        Dim totalRows As Integer = cl._sqlScalar_int(sql, connString)
        pageRows = Math.Ceiling(totalRows / 100)
        lblTotRows.Text = pageRows
    End Sub

#Region "FUNZIONI & SUB"

    ''' <summary>
    ''' Counts every article with no filter applied. Any error is written to the console and 0 is
    ''' returned, so 0 can mean an empty table or a failure.
    ''' </summary>
    Function ContaNumeroRecord() As Integer
        Dim intQTA As Integer = 0

        Dim strSQL As String = " SELECT COUNT(*) AS articoli FROM ARTICOLI "
        Using CONN As New SqlConnection(strConnServer())
            Dim CMD As New SqlCommand(strSQL, CONN)
            Try
                CONN.Open()
                intQTA = Convert.ToInt32(CMD.ExecuteScalar) ' return of a single value                
            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try
        End Using

        Return intQTA
    End Function

    ''' <summary>
    ''' strCondizWhere is placed after "WHERE 1=1 ", so it must be empty or start with " AND ", as
    ''' strCondizWhereFiltrati does. The result holds one table named "ARTICOLI", ordered by
    ''' description.
    ''' </summary>
    Function DSTabArticoli_DaEsportare(ByVal strCondizWhere As String) As DataSet

        Dim intIDUtenteConnesso As String = Convert.ToString(VariabiliGlobali.intIDUtenteConnesso)

        Dim strSQL_SenzaPaginazione As String = "SELECT A.IDArticolo, A.CodiceArticolo, A.CodiceArtSostituito, A.CodiceFornitore, A.Barcode, " &
                                                   "A.Descrizione, A.UM, A.UMPeso, A.PrezzoFornitore,A.PrezzoFornitoreIvato, CATEGORIE.categoria, " &
                                                   "A.UltimoFornitore, A.QtàMinima, A.QtàDisponibile, A.Peso, A.Misure, " &
                                                   "A.Sc1Art, A.Sc2Art, A.Sc3Art, A.NoteArticolo, A.Provvigione, " &
                                                   "A.AliquotaIva, A.IDTipologiaArticolo, A.IDContoAcquisti, A.IDContoVendita " &
                                                   "FROM ARTICOLI A " &
                                                   "LEFT OUTER JOIN CATEGORIE ON A.IDcategorie  = CATEGORIE.IDcategorie " &
                                                  "WHERE 1=1  " & strCondizWhere & " " &
                                                  "ORDER BY Descrizione"

        Dim strConnessione As String
        strConnessione = strConnServer()
        Dim cn As New SqlConnection(strConnessione)
        Dim da As New SqlDataAdapter(strSQL_SenzaPaginazione, cn)
        Dim ds As New DataSet

        ' The connection is opened before Try, so an Open failure reaches the caller directly.
        ' Once open, Finally closes it even if Fill throws.
        cn.Open()
        Try
            da.Fill(ds, "ARTICOLI")
        Finally
            cn.Close()
        End Try

        Return ds
    End Function


    Private Sub CheckBoxCodArticolo_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        FiltraRecord()
    End Sub


    ''' <summary>
    ''' The three updates run in the order written and the list is then refiltered to show the new
    ''' values. An exception stops the chain, so later updates do not run, and its message is shown.
    ''' </summary>
    Private Sub lnkAggiornaGiacenze_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAggiornaGiacenze.LinkClicked
        Try
            If dgArticolo.RowCount = 0 Then
                Exit Sub
            End If

            Dim message, caption As String
            message = "Procedere con l'operazione?"
            caption = "conferma"
            Dim messaggio As String = MessageBox.Show(message, caption, MessageBoxButtons.YesNo)

            If messaggio = vbYes Then
                SQL_AggiornaGiacenzaECostoMedio()
                SQL_AggiornaDoveGiacenzaENUlla()
                SQL_AggiornaaZeroArticoliConQtaNegativa()
                MessageBox.Show("aggiornamento eseguito!")
                FiltraRecord()

            ElseIf messaggio = vbNo Then
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same confirm-then-refilter pattern with a single update of component prices.
    ''' </summary>
    Private Sub lnkAggPrezziArtCompsto_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAggPrezziArtCompsto.LinkClicked
        Try
            If dgArticolo.RowCount = 0 Then
                Exit Sub
            End If

            Dim message, caption As String
            message = "Aggiorna i prezzi dei singoli componenti degli articoli assemblati " & vbCrLf & vbCrLf &
                "Procedere con l'operazione?"
            caption = "conferma"

            Dim messaggio As String = MessageBox.Show(message, caption, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If messaggio = vbYes Then
                SQL_AggiornaTuttiIPrezziComponenti()
                MessageBox.Show("aggiornamento eseguito!")
                FiltraRecord()

            ElseIf messaggio = vbNo Then
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The three updates each receive Nothing and run in sequence before the refilter.
    ''' </summary>
    Private Sub lnkRicalcolaCostoArtAssemblato_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkRicalcolaCostoArtAssemblato.LinkClicked
        Try
            If dgArticolo.RowCount = 0 Then
                Exit Sub
            End If

            Dim message, caption As String
            message = "Ricalcola il costo finale del prodotto assemblato  " & vbCrLf &
                "sommando i costi di tutti gli articoli che lo compongono " & vbCrLf & vbCrLf &
                "Procedere con l'operazione?"
            caption = "conferma"

            Dim messaggio As String = MessageBox.Show(message, caption, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If messaggio = vbYes Then
                SQL_AggiornaCostoFinaleProdAssembl(Nothing)
                SQL_AggiornaCostoIvatoFinaleProdAssembl(Nothing)
                SQL_AggiornaListiniPrezzi(Nothing)
                MessageBox.Show("aggiornamento eseguito!")
                FiltraRecord()

            ElseIf messaggio = vbNo Then
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub opzVisAssemblati_Click(sender As Object, e As EventArgs) Handles opzVisAssemblati.Click
        FiltraRecord()
    End Sub

    Private Sub ToolStripIncludiDoc_Click(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' Both supplier updates run, name first and then ID, before the list is refiltered.
    ''' </summary>
    Private Sub lnkAggUltimoFornitore_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAggUltimoFornitore.LinkClicked
        Try
            If dgArticolo.RowCount = 0 Then
                Exit Sub
            End If

            Dim message, caption As String
            message = "Aggiorna l'Ultimo Fornitore in base all'ultimo carico effettuato " & vbCrLf & vbCrLf &
                "Procedere con l'operazione?"
            caption = "conferma"

            Dim messaggio As String = MessageBox.Show(message, caption, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If messaggio = vbYes Then
                SQl_AggInArticoliUltimoNomeFornitoreDaDataCarico()
                SQl_AggInArticoliIDUltimoNomeFornitoreDaDataCarico()
                MessageBox.Show("aggiornamento eseguito!")
                FiltraRecord()

            ElseIf messaggio = vbNo Then
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' An empty grid or no checked articles stops here. More than 1000 checked stops with a limit
    ''' message. 101 to 1000 shows a slow-operation notice and continues, so 150 checked warns and
    ''' then copies.
    ''' </summary>
    Private Sub btnCopiaInArchivi_Click(sender As Object, e As EventArgs) Handles btnCopiaInArchivi.Click
        If dgArticolo.RowCount = 0 Then Exit Sub

        If CollectionArtInDoc.Count = 0 Then
            MsgBox("Selezionare gli articoli cliccando sugli appositi check.", MsgBoxStyle.Information, "Nessun Articolo selezionato")
            Exit Sub
        ElseIf CollectionArtInDoc.Count > 1000 Then
            Dim strMessaggio As String = "Sono stati selezionati troppi record! " & vbCrLf &
                                         "Il numero max di record selezionabili per questa operazione è 1000"
            MsgBox(strMessaggio, MsgBoxStyle.Exclamation, "attenzione")
            Exit Sub
        ElseIf CollectionArtInDoc.Count > 100 Then
            Dim strMessaggio As String = "Sono stati selezionati più di " & CollectionArtInDoc.Count & " record " & vbCrLf &
                                         "L'operazione richiederà un pò di tempo"
            MsgBox(strMessaggio, MsgBoxStyle.Information, "attenzione")
        ElseIf CollectionArtInDoc.Count > 1000 Then
            Dim strMessaggio As String = "Sono stati selezionati più di " & CollectionArtInDoc.Count & " record " & vbCrLf &
                                         "L'operazione richiederà molto tempo"
            MsgBox(strMessaggio, MsgBoxStyle.Information, "attenzione")
        ElseIf CollectionArtInDoc.Count > 1000 Then
            Dim strMessaggio As String = "Sono stati selezionati troppi record! " & vbCrLf &
                                         "Il numero max di record selezionabili per questa operazione è 1000"
            MsgBox(strMessaggio, MsgBoxStyle.Exclamation, "attenzione")
            Exit Sub
        End If

        ' Passes the form, the "Articoli" label and the collection of checked IDs, which are keyed
        ' by the ID as text.
        visCopiaInArchivi(Me, "Articoli", CollectionArtInDoc)
    End Sub

#End Region


#Region "TIPOLOGIE DI ARTICOLI"
    ''' <summary>
    ''' "Visualizza Tutti" is the text FiltraRecord treats as no type filter.
    ''' </summary>
    Private Sub LinkAnnulla_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkAnnulla.LinkClicked
        cmbTipologiaArticolo.Text = "Visualizza Tutti"
    End Sub

    ''' <summary>
    ''' bitAvviaFiltro keeps the filter from running while the form is still loading.
    ''' </summary>
    Private Sub cmbTipologiaArticolo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTipologiaArticolo.SelectedIndexChanged
        If bitAvviaFiltro = True Then
            FiltraRecord()
        End If
    End Sub


#End Region


#Region "bottoni codice e descrizione"
    ''' <summary>
    ''' Changing the match mode refilters only when there is code text to match; otherwise the
    ''' choice applies to the next search.
    ''' </summary>
    Private Sub opzCheIniziaPerCodArt_Click(sender As Object, e As EventArgs) Handles opzCheIniziaPerCodArt.Click
        If bitAvviaFiltro = True Then
            If Not Len2(txtCodArticolo.Text) = 0 Then
                FiltraRecord()
            End If
        End If
    End Sub

    Private Sub opzCheContieneCodArt_Click(sender As Object, e As EventArgs) Handles opzCheContieneCodArt.Click
        If bitAvviaFiltro = True Then
            If Not Len2(txtCodArticolo.Text) = 0 Then
                FiltraRecord()
            End If
        End If
    End Sub

    Private Sub opzUgualeACodArt_Click(sender As Object, e As EventArgs) Handles opzUgualeACodArt.Click
        If bitAvviaFiltro = True Then
            If Not Len2(txtCodArticolo.Text) = 0 Then
                FiltraRecord()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Focus returns to the description box in any case, so typing can continue.
    ''' </summary>
    Private Sub opzCheiniziaPerDescr_Click(sender As Object, e As EventArgs) Handles opzCheiniziaPerDescr.Click
        If bitAvviaFiltro = True Then
            If Not Len2(txtDescrizione.Text) = 0 Then
                FiltraRecord()
            End If
            txtDescrizione.Focus()
        End If
    End Sub


    Private Sub opzCheContieneDescr_Click(sender As Object, e As EventArgs) Handles opzCheContieneDescr.Click
        If bitAvviaFiltro = True Then
            If Not Len2(txtDescrizione.Text) = 0 Then
                FiltraRecord()
            End If
            txtDescrizione.Focus()
        End If
    End Sub

#End Region


#Region "BOTTONI in fondo al form"
    Private Sub btnChiudi_Click(sender As System.Object, e As System.EventArgs) Handles btnChiudi.Click

        ' With no item chosen, the stored element and article ID are reset so the calling document
        ' does not pick up a stale selection. The dialog always closes with Cancel.
        If VoceSelezionata = False Then 'se non si è selezionata una voce annulla per non creare casino quando si torna nel doc e l'elemento era già selezionato 
            intElementoSel = 0
            intIDArticolo = 0
        End If
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnElimina_Click(sender As System.Object, e As System.EventArgs) Handles btnElimina.Click
        Try
            bitEliminaTutti = False
            If CollectionArtInDoc.Count = 0 Then
                MessageBox.Show("Selezionare uno o più articoli cliccando sugli appositi check ", "Articolo non selezionato", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            ElseIf CollectionArtInDoc.Count = 1 Then 'se ne ho selezionato solo 1 domanda quale devo eliminare 
                If MessageBox.Show("Eliminare l'articolo corrente?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    Dim index As Integer = dgArticolo.CurrentCell.RowIndex
                    index = dgArticolo.CurrentRow.Index
                    Dim itemKey As String = Convert.ToString(intIDArticolo)
                    CollectionArtInDoc.Remove(itemKey)
                    'devo ricavare l'id articolo selezionato
                    intIDArticolo = dgArticolo.Item("IDArticolo", index).Value
                    EliminaArticolo(intIDArticolo, False)
                Else : Exit Sub
                End If
            Else 'cancella TUTTI
                If MessageBox.Show("Procedere con l'eliminazione delle " & CollectionArtInDoc.Count & " voci selezionate?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ' Each checked ID is removed from the collection and then deleted.
                    For Each item In CollectionArtInDoc
                        Dim itemKey As String = Convert.ToString(item)
                        CollectionArtInDoc.Remove(itemKey)
                        EliminaArticolo(item, True)
                    Next
                Else : Exit Sub
                End If
            End If
            ' Afterwards the total-articles box and the selected-count box are refreshed.
            txtTotArticoli.Text = ContaNumRecord_Articoli(Nothing)
            txtArtSelezionati.Text = CollectionArtInDoc.Count
        Catch ex As Exception
            MessageBox.Show("Errore in: Sub btnElimina_Click" & vbCrLf & ex.Message)
        End Try

    End Sub

    Private Sub btnConferma_Click(sender As System.Object, e As System.EventArgs) Handles btnConferma.Click
        ' SelezionaVoce is also reached by a double click or Enter on the grid.
        SelezionaVoce()
    End Sub

    ''' <summary>
    ''' Opens the menu just above the bottom panel, aligned with the button. X is the panel's X plus
    ''' the button's X, and Y is the panel top minus the button height minus 15, so a panel at y 500
    ''' with a 30-pixel button puts the menu at y 455.
    ''' </summary>
    Private Sub btnPreviewStampa_Click(sender As Object, e As EventArgs) Handles btnPreviewStampa.Click
        Dim iHeight As Integer = btnPreviewStampa.Height
        Dim iWidth_X As Integer = btnPreviewStampa.Location.X
        Dim menX As Integer = panPulsantiInbasso.Location.X + iWidth_X
        Dim menY As Integer = panPulsantiInbasso.Location.Y - iHeight - 15

        ContextMenuStampa.Show(Me, menX, menY)
    End Sub

    ''' <summary>
    ''' Same placement as the print menu, taken from the export button.
    ''' </summary>
    Private Sub btnEsportaArticoli_Click(sender As Object, e As EventArgs) Handles btnEsportaArticoli.Click
        Dim iHeight As Integer = btnEsportaArticoli.Height
        Dim iWidth_X As Integer = btnEsportaArticoli.Location.X
        Dim menX As Integer = panPulsantiInbasso.Location.X + iWidth_X
        Dim menY As Integer = panPulsantiInbasso.Location.Y - iHeight - 15

        ContextMenuEsporta.Show(Me, menX, menY)
    End Sub

#End Region

    ''' <summary>
    ''' Print and export each have a variant for the rows shown and one for the checked articles.
    ''' </summary>
    Private Sub MnuStampaVisualizzati_Click(sender As Object, e As EventArgs) Handles MnuStampaVisualizzati.Click
        StampaFiltrati()
    End Sub

    Private Sub MnuStampaSelezionati_Click(sender As Object, e As EventArgs) Handles MnuStampaSelezionati.Click
        StampaSelezionati()
    End Sub

    Private Sub MnuEsportaSelezionati_Click(sender As Object, e As EventArgs) Handles MnuEsportaSelezionati.Click
        EsportaSelezionati()
    End Sub

    Private Sub MnuEsportaFiltrati_Click(sender As Object, e As EventArgs) Handles MnuEsportaFiltrati.Click
        EsportaFiltrati()
    End Sub

End Class
