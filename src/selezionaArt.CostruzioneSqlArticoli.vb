Imports System.Text
Imports System.Xml
Imports System.IO

Partial Public Class selezionaArt
    Inherits System.Windows.Forms.Form

    'Revisione codice 20260707 - Funzione che costruisce solo la WHERE della ricerca articoli autofficina
    Private Function CostruisciFiltroArticoli_Autofficina_20260707() As String

        ' Builds only the extra conditions. Every fragment begins with " AND ", so the result must
        ' follow a WHERE that already has a condition, as the query builder's "WHERE A.IDArticolo
        ' > 0" does. An empty string means no filters, and it is also what comes back after an
        ' error.
        Try
            Dim sqlFiltro As New StringBuilder
            Dim intIDTipologiaArt As Integer

            'NUOVO CONTROLLO PER EVITARE DI ANNULLARE I FILTRI NON IMPOSTANDO IL CONTENUTO DI txtIDCategoria()
            If VerificaLunghezzaNulla.Len2(cmbCategoria.Text) = 0 Then
                ' The combo's text, not its selection, decides whether there is a category. Empty
                ' text writes "0" here; otherwise the selected value's ID is copied into
                ' txtIDCategoria, which the category test further down reads.
                txtIDCategoria.Text = "0"
            Else
                txtIDCategoria.Text = DbInteger(cmbCategoria.SelectedValue).ToString()
            End If

            ' The ID is looked up on every call but used only when a specific type is chosen.
            intIDTipologiaArt = ModuloFunzioniVarie2.RIcavaIDTipologiaArt(Trim(cmbTipologiaArticolo.Text))

            ' Only the exact text "Visualizza Tutti" skips the type filter. Any other text,
            ' including an empty one, filters on whatever ID the lookup returned.
            If cmbTipologiaArticolo.Text <> "Visualizza Tutti" Then
                sqlFiltro.Append(" AND A.IDTipologiaArticolo = ")
                sqlFiltro.Append(intIDTipologiaArt)
            End If

            ' Description has only two modes: "starts with" when that option is checked, otherwise
            ' "contains". So the equals option also gives a contains search here. Example:
            ' "filtro" with starts-with gives A.Descrizione LIKE 'filtro%'.
            If TestoRicercaValido_Autofficina_20260707(txtDescrizione) Then

                If opzCheInizianoPer.Checked Then
                    sqlFiltro.Append(" AND A.Descrizione LIKE '")
                    sqlFiltro.Append(Trim(Apici(txtDescrizione.Text)))
                    sqlFiltro.Append("%'")
                Else
                    sqlFiltro.Append(" AND A.Descrizione LIKE '%")
                    sqlFiltro.Append(Trim(Apici(txtDescrizione.Text)))
                    sqlFiltro.Append("%'")
                End If

            End If

            ' Codes honour all three options. If none of them is checked, a non-blank code adds no
            ' condition at all. Example: "AB1" with equals gives A.CodiceArticolo = 'AB1'.
            If TestoRicercaValido_Autofficina_20260707(txtCodArticolo) Then

                If opzCheInizianoPer.Checked Then
                    sqlFiltro.Append(" AND A.CodiceArticolo LIKE '")
                    sqlFiltro.Append(Trim(Apici(txtCodArticolo.Text)))
                    sqlFiltro.Append("%'")
                ElseIf opzCheContengono.Checked Then
                    sqlFiltro.Append(" AND A.CodiceArticolo LIKE '%")
                    sqlFiltro.Append(Trim(Apici(txtCodArticolo.Text)))
                    sqlFiltro.Append("%'")
                ElseIf opzUgualeACodArt.Checked Then
                    sqlFiltro.Append(" AND A.CodiceArticolo = '")
                    sqlFiltro.Append(Trim(Apici(txtCodArticolo.Text)))
                    sqlFiltro.Append("'")
                End If

            End If

            ' This code field and the ones that follow use a plain non-blank test rather than the
            ' placeholder-aware test used for description and main code.
            If Trim(txtCodArticoloSost.Text) <> String.Empty Then

                If opzCheInizianoPer.Checked Then
                    sqlFiltro.Append(" AND A.CodiceArtSostituito LIKE '")
                    sqlFiltro.Append(Trim(Apici(txtCodArticoloSost.Text)))
                    sqlFiltro.Append("%'")
                ElseIf opzCheContengono.Checked Then
                    sqlFiltro.Append(" AND A.CodiceArtSostituito LIKE '%")
                    sqlFiltro.Append(Trim(Apici(txtCodArticoloSost.Text)))
                    sqlFiltro.Append("%'")
                ElseIf opzUgualeACodArt.Checked Then
                    sqlFiltro.Append(" AND A.CodiceArtSostituito = '")
                    sqlFiltro.Append(Trim(Apici(txtCodArticoloSost.Text)))
                    sqlFiltro.Append("'")
                End If

            End If

            If Trim(txtCodMultiplo.Text) <> String.Empty Then

                If opzCheInizianoPer.Checked Then
                    sqlFiltro.Append(" AND A.CodiceMultiplo LIKE '")
                    sqlFiltro.Append(Trim(Apici(txtCodMultiplo.Text)))
                    sqlFiltro.Append("%'")
                ElseIf opzCheContengono.Checked Then
                    sqlFiltro.Append(" AND A.CodiceMultiplo LIKE '%")
                    sqlFiltro.Append(Trim(Apici(txtCodMultiplo.Text)))
                    sqlFiltro.Append("%'")
                ElseIf opzUgualeACodArt.Checked Then
                    sqlFiltro.Append(" AND A.CodiceMultiplo = '")
                    sqlFiltro.Append(Trim(Apici(txtCodMultiplo.Text)))
                    sqlFiltro.Append("'")
                End If

            End If

            ' The barcode ignores the match options. A nonzero ID from the lookup pins the search
            ' to that single article; otherwise the typed text is used as a prefix, so "800"
            ' matches "800123".
            If Trim(txtBarcode.Text) <> String.Empty Then

                Dim intIDArticoloTrovato As Integer = RecuperaIDArtDaBarcode(Trim(txtBarcode.Text))

                If intIDArticoloTrovato <> 0 Then
                    sqlFiltro.Append(" AND A.IDArticolo = ")
                    sqlFiltro.Append(intIDArticoloTrovato)
                Else
                    sqlFiltro.Append(" AND A.Barcode LIKE '")
                    sqlFiltro.Append(Trim(Apici(txtBarcode.Text)))
                    sqlFiltro.Append("%'")
                End If

            End If

            ' Both a non-empty combo text and a nonzero ID are required. Typed text that yields an
            ' ID of 0 adds no category condition.
            If VerificaLunghezzaNulla.Len2(cmbCategoria.Text) <> 0 Then
                If DbInteger(txtIDCategoria.Text) <> 0 Then
                    sqlFiltro.Append(" AND A.IDcategorie = ")
                    sqlFiltro.Append(DbInteger(txtIDCategoria.Text))
                End If
            End If

            If Trim(txtUltimoFornitore.Text) <> String.Empty Then

                If opzCheInizianoPer.Checked Then
                    sqlFiltro.Append(" AND A.UltimoFornitore LIKE '")
                    sqlFiltro.Append(Trim(Apici(txtUltimoFornitore.Text)))
                    sqlFiltro.Append("%'")
                ElseIf opzCheContengono.Checked Then
                    sqlFiltro.Append(" AND A.UltimoFornitore LIKE '%")
                    sqlFiltro.Append(Trim(Apici(txtUltimoFornitore.Text)))
                    sqlFiltro.Append("%'")
                ElseIf opzUgualeACodArt.Checked Then
                    sqlFiltro.Append(" AND A.UltimoFornitore = '")
                    sqlFiltro.Append(Trim(Apici(txtUltimoFornitore.Text)))
                    sqlFiltro.Append("'")
                End If

            End If

            ' Vehicle and article brands are always matched exactly, whatever option is checked.
            If Trim(cmbMarcaVeicolo.Text) <> String.Empty Then
                sqlFiltro.Append(" AND A.Marca = '")
                sqlFiltro.Append(Trim(Apici(cmbMarcaVeicolo.Text)))
                sqlFiltro.Append("'")
            End If

            If Trim(cmbMarcaArticolo.Text) <> String.Empty Then
                sqlFiltro.Append(" AND A.MarcaArticolo = '")
                sqlFiltro.Append(Trim(Apici(cmbMarcaArticolo.Text)))
                sqlFiltro.Append("'")
            End If

            Return sqlFiltro.ToString()

        Catch ex As Exception
            ' After the message, the empty string returned lets the caller carry on with no filter
            ' conditions.
            MessageBox.Show("Errore durante la preparazione dei filtri articoli." & vbCrLf & ex.Message, "Selezione articoli", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return ""
        End Try

    End Function

    'Revisione codice 20260707 - Funzione che costruisce la SELECT finale della ricerca articoli autofficina
    Private Function CostruisciSqlArticoli_Autofficina_20260707(ByVal filtroSql As String) As String

        ' Assembles SELECT, joins, the given filter and ORDER BY into one string. Optional columns
        ' and their joins hang on the same flags, computed once here, so each select item always
        ' has its source. Adding an optional column means toggling both parts on one flag.
        Try
            Dim sqlFinale As New StringBuilder
            Dim isDocumentoAcquisto As Boolean = DocumentoAcquisto_Autofficina_20260707()
            Dim mostraSottoscorta As Boolean = cbsottoscorta.Checked
            ' Each call reloads Colonne.xml. A missing file or entry leaves the column and its
            ' OUTER APPLY out of the query.
            Dim mostraColDataUltimoCarico As Boolean = ColonnaDgVisibile_Autofficina_20260707("colDataUltimoCarico")
            Dim mostraColQtaOrdinata As Boolean = ColonnaDgVisibile_Autofficina_20260707("col_QtàOrdinata")
            Dim sql_TopAffinamento As String = ""
            Dim sqlArtInsQta As String

            If mostraSottoscorta = False Then
                sql_TopAffinamento = strTop50
            End If

            ' The seven grid-edited columns sit between IDCodiceIva and IDAnagraficaFornitore.
            ' Each item ends in ", " because only the final fixed column closes the list without a
            ' comma.
            sqlArtInsQta = "A." & Col_seleziona & ", A." & Col_InsQtà & ", A." & Col_InsPrzImp & ", A." & Col_InsPrzIvato & ", A." & Col_InsSc1 & ", A." & Col_InsSc2 & ", A." & Col_InsSc3 & ", "
            sqlFinale.Append("SELECT ")
            sqlFinale.Append(sql_TopAffinamento)
            sqlFinale.Append(" A.IDArticolo, ")
            sqlFinale.Append("A.CodiceArticolo, ")
            sqlFinale.Append("A.CodiceMultiplo, ")
            sqlFinale.Append("A.IDcategorie, ")
            sqlFinale.Append("A.Marca, ")
            sqlFinale.Append("A.MarcaArticolo, ")
            sqlFinale.Append("A.Descrizione, ")
            sqlFinale.Append("A.UM, ")
            sqlFinale.Append("A.IDCodiceIva, ")
            sqlFinale.Append(sqlArtInsQta)
            sqlFinale.Append("A.IDAnagraficaFornitore, ")
            sqlFinale.Append("A.PrezzoFornitore, ")
            sqlFinale.Append("A.PrezzoFornitoreIvato, ")
            sqlFinale.Append("A.CostoMedio, ")
            sqlFinale.Append("A.Barcode, ")

            ' The alias Ordini exists only when the matching OUTER APPLY below is added under the
            ' same flag. ISNULL turns the NULL that SUM gives over no rows into 0.
            If mostraColQtaOrdinata Then
                sqlFinale.Append("ISNULL(Ordini.QtàOrdinata, 0) AS QtàOrdinata, ")
            End If

            ' UltCarico comes from the OUTER APPLY added under the same flag. Articles with no
            ' qualifying movement stay in the result with a NULL date.
            If mostraColDataUltimoCarico Then
                sqlFinale.Append("UltCarico.DataUltimoCarico AS DataUltimoCarico, ")
            End If

            sqlFinale.Append("A.selezionato, ")
            sqlFinale.Append("A.IDTipologiaArticolo, ")
            sqlFinale.Append("A.CodiceArtSostituito, ")
            sqlFinale.Append("A.UltimoFornitore, ")

            ' These price columns come only from the TabListiniPrezzi join, which is added under
            ' the same test further down.
            If isDocumentoAcquisto = False Then
                sqlFinale.Append("ISNULL(TabListiniPrezzi.Prezzo, 0) AS PrezzoListino, ")
                sqlFinale.Append("ISNULL(TabListiniPrezzi.PrezzoIvato, 0) AS PrezzoListinoIvato, ")
                sqlFinale.Append("TabListiniPrezzi.IDListino, ")
            End If

            sqlFinale.Append("A.QtàMinima, ")

            ' In under-stock mode, availability is recomputed from movements per warehouse, so an
            ' article stocked in two warehouses yields two rows. Otherwise the stored
            ' A.QtàDisponibile is read.
            If mostraSottoscorta Then
                sqlFinale.Append("ISNULL(MovAgg.QtàDisponibile, 0) AS QtàDisponibile, ")
                sqlFinale.Append("ISNULL(MovAgg.QtaInArrivo, 0) AS QtaInArrivo, ")
                sqlFinale.Append("MovAgg.IDMagazzino, ")
                sqlFinale.Append("ANAGRAFICA.DescrizioneNominativo, ")
            Else
                sqlFinale.Append("ISNULL(A.QtàDisponibile, 0) AS QtàDisponibile, ")
            End If

            sqlFinale.Append("A.Sc1Forn, ")
            sqlFinale.Append("A.Sc2Forn, ")
            sqlFinale.Append("A.Sc3Forn, ")
            sqlFinale.Append("A.PrzAcqScontato, ")
            ' Last select item, with no trailing comma; new columns must go before it.
            sqlFinale.Append("A.PrzAcqScontatoIvato ")
            sqlFinale.Append("FROM ARTICOLI A ")

            ' The INNER JOIN keeps only articles that have a row in the active price list. The
            ' ISNULLs above cover only a NULL price on an existing row.
            If isDocumentoAcquisto = False Then
                sqlFinale.Append("INNER JOIN TabListiniPrezzi ON ")
                sqlFinale.Append("A.IDArticolo = TabListiniPrezzi.IDArticolo ")
                sqlFinale.Append("AND TabListiniPrezzi.IDListino = ")
                sqlFinale.Append(DbInteger(intIDListino))
                sqlFinale.Append(" ")
            End If

            ' The supplier-name join is a LEFT join, so articles without a matching supplier still
            ' appear, with a NULL name.
            If mostraSottoscorta Then
                sqlFinale.Append("LEFT OUTER JOIN ANAGRAFICA ON ")
                sqlFinale.Append("A.IDAnagraficaFornitore = ANAGRAFICA.IDAnagrafica ")
                sqlFinale.Append("LEFT OUTER JOIN ")
                sqlFinale.Append("(")
                ' Per article and warehouse, stock is the sum of Caricato minus Scaricato, with
                ' NULLs counted as 0. Example: loads of 10 and 2 and an unload of 7 give 5.
                sqlFinale.Append("SELECT IDArticolo, IDMagazzino, ")
                sqlFinale.Append("SUM(ISNULL(Caricato, 0) - ISNULL(Scaricato, 0)) AS QtàDisponibile, ")
                sqlFinale.Append("SUM(ISNULL(QtaInArrivo, 0)) AS QtaInArrivo ")
                sqlFinale.Append("FROM MovimentazioneArticoli ")
                sqlFinale.Append("GROUP BY IDArticolo, IDMagazzino")
                sqlFinale.Append(") MovAgg ON A.IDArticolo = MovAgg.IDArticolo ")
            End If

            If mostraColDataUltimoCarico Then
                ' Latest DataOperazione among CARICO movements tied to a document. Movements whose
                ' IDDocumento is NULL or 0 are ignored.
                sqlFinale.Append("OUTER APPLY ")
                sqlFinale.Append("(")
                sqlFinale.Append("SELECT MAX(M.DataOperazione) AS DataUltimoCarico ")
                sqlFinale.Append("FROM MovimentazioneArticoli M ")
                sqlFinale.Append("WHERE M.IDArticolo = A.IDArticolo ")
                sqlFinale.Append("AND M.TipoMovimento = 'CARICO' ")
                sqlFinale.Append("AND ISNULL(M.IDDocumento, 0) <> 0")
                sqlFinale.Append(") UltCarico ")
            End If

            If mostraColQtaOrdinata Then
                sqlFinale.Append("OUTER APPLY ")
                sqlFinale.Append("(")
                ' Sums the quantity still to deliver across this article's detail rows of document
                ' type 4.
                sqlFinale.Append("SELECT SUM(ISNULL(TD.QtaDaConsegnare, 0)) AS QtàOrdinata ")
                sqlFinale.Append("FROM TabDocumenti_Dettaglio TD ")
                sqlFinale.Append("WHERE TD.IDarticolo = A.IDArticolo ")
                sqlFinale.Append("AND TD.IDTipoDocumento = 4")
                sqlFinale.Append(") Ordini ")
            End If

            ' Always-true anchor for the filter, since every filter fragment starts with AND.
            sqlFinale.Append("WHERE A.IDArticolo > 0 ")
            sqlFinale.Append(filtroSql)

            ' Keeps rows whose stock is above zero but below the minimum. With QtàMinima 5, stock
            ' 3 is listed, while 5, 0 or -2 are not.
            If mostraSottoscorta Then
                sqlFinale.Append(" AND ISNULL(MovAgg.QtàDisponibile, 0) < ISNULL(A.QtàMinima, 0)")
                sqlFinale.Append(" AND ISNULL(MovAgg.QtàDisponibile, 0) <> 0")
                sqlFinale.Append(" AND ISNULL(MovAgg.QtàDisponibile, 0) > 0")
            End If

            ' Rows with the larger value in the selection column come first, then rows are sorted
            ' alphabetically by description.
            sqlFinale.Append(" ORDER BY A.")
            sqlFinale.Append(Col_seleziona)
            sqlFinale.Append(" DESC, A.Descrizione")

            Return sqlFinale.ToString()

        Catch ex As Exception
            ' An empty string is returned after the message, so the caller gets no query text.
            MessageBox.Show("Errore durante la costruzione della query articoli." & vbCrLf & ex.Message, "Selezione articoli", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return ""
        End Try

    End Function

    'Revisione codice 20260707 - Funzione che verifica se il documento attivo appartiene agli acquisti
    Private Function DocumentoAcquisto_Autofficina_20260707() As Boolean

        ' True only for types 4, 10, 11 and 14. For these, the query drops the price-list columns
        ' and join, so articles are listed whatever price list is active.
        Select Case intTipoDocAttivo
            Case 4, 10, 11, 14
                Return True
            Case Else
                Return False
        End Select

    End Function

    'Revisione codice 20260707 - Funzione che verifica se un TextBox contiene un testo ricercabile
    Private Function TestoRicercaValido_Autofficina_20260707(ByVal txt As TextBox) As Boolean

        ' Returns False for a missing control, for the gray "Ricerca..." placeholder and for text
        ' that is blank after trimming. The placeholder is recognised only by its text and gray
        ' colour together, so "Ricerca..." typed in another colour is searched.
        If txt Is Nothing Then
            Return False
        End If

        If txt.Text = "Ricerca..." AndAlso txt.ForeColor = Color.Gray Then
            Return False
        End If

        Return Trim(txt.Text) <> String.Empty

    End Function

    'Revisione codice 20260707 - Funzione locale per leggere la visibilita delle colonne senza modifiche globali
    Private Function ColonnaDgVisibile_Autofficina_20260707(ByVal nomeColonna As String) As Boolean

        ' Any failure, from unreadable XML to a non-boolean value, counts as not visible, just
        ' like a missing file or entry.
        Try
            Dim fileConfig As String = pathCartellaConfig() & "\Colonne.xml"

            If Not File.Exists(fileConfig) Then
                Return False
            End If

            Dim xmlDoc As New XmlDocument
            ' With no resolver, Load does not fetch external DTDs or entities referenced by the
            ' settings file.
            xmlDoc.XmlResolver = Nothing
            xmlDoc.Load(fileConfig)
            ' Document type and column name are placed inside single-quoted XPath literals. The
            ' element must carry both attributes with equal values.
            Dim nodoColonna As XmlNode = xmlDoc.SelectSingleNode("/ColonneDg/dgArticolo[@IDTipoDoc='" & intTipoDocAttivo & "' and @Col='" & nomeColonna & "']")

            If nodoColonna Is Nothing Then
                Return False
            End If

            ' The value is the fifth child node by position, so any child added before it changes
            ' what is read. Convert.ToBoolean accepts "True" or "False" in any case and throws on
            ' anything else.
            Return Convert.ToBoolean(nodoColonna.ChildNodes.Item(4).InnerText.Trim())

        Catch
            Return False
        End Try

    End Function

    'Revisione codice 20260707 - Funzione per azzerare i campi temporanei modificabili direttamente dalla griglia
    Private Sub ReimpostaColonneInsManuale_Autofficina_20260707(ByVal origineOperazione As String)

        ' Sets the seven grid-edited columns back to 0 in ARTICOLI, touching only rows where at
        ' least one of them is non-zero. origineOperazione only labels the error message.
        Try

            ' If any of the seven names is empty, the method returns without running any UPDATE.
            If VerificaLunghezzaNulla.Len2(Col_seleziona) = 0 OrElse _
               VerificaLunghezzaNulla.Len2(Col_InsQtà) = 0 OrElse _
               VerificaLunghezzaNulla.Len2(Col_InsPrzImp) = 0 OrElse _
               VerificaLunghezzaNulla.Len2(Col_InsPrzIvato) = 0 OrElse _
               VerificaLunghezzaNulla.Len2(Col_InsSc1) = 0 OrElse _
               VerificaLunghezzaNulla.Len2(Col_InsSc2) = 0 OrElse _
               VerificaLunghezzaNulla.Len2(Col_InsSc3) = 0 Then
                Return
            End If

            ' Names are bracket-quoted here before going into the UPDATE text.
            Dim colSelezione As String = CampoSqlDinamico_Autofficina_20260707(Col_seleziona)
            Dim colQuantita As String = CampoSqlDinamico_Autofficina_20260707(Col_InsQtà)
            Dim colPrezzoImp As String = CampoSqlDinamico_Autofficina_20260707(Col_InsPrzImp)
            Dim colPrezzoIvato As String = CampoSqlDinamico_Autofficina_20260707(Col_InsPrzIvato)
            Dim colSc1 As String = CampoSqlDinamico_Autofficina_20260707(Col_InsSc1)
            Dim colSc2 As String = CampoSqlDinamico_Autofficina_20260707(Col_InsSc2)
            Dim colSc3 As String = CampoSqlDinamico_Autofficina_20260707(Col_InsSc3)
            Dim sqlReimposta As New StringBuilder

            sqlReimposta.Append("UPDATE ARTICOLI SET ")
            sqlReimposta.Append(colSelezione & " = 0, ")
            sqlReimposta.Append(colQuantita & " = 0, ")
            sqlReimposta.Append(colPrezzoImp & " = 0, ")
            sqlReimposta.Append(colPrezzoIvato & " = 0, ")
            sqlReimposta.Append(colSc1 & " = 0, ")
            sqlReimposta.Append(colSc2 & " = 0, ")
            sqlReimposta.Append(colSc3 & " = 0 ")
            ' The WHERE limits the UPDATE to rows that still hold a value. NULLs count as 0, so a
            ' row holding only NULLs is skipped and keeps its NULLs.
            sqlReimposta.Append("WHERE ISNULL(" & colSelezione & ", 0) <> 0 ")
            sqlReimposta.Append("OR ISNULL(" & colQuantita & ", 0) <> 0 ")
            sqlReimposta.Append("OR ISNULL(" & colPrezzoImp & ", 0) <> 0 ")
            sqlReimposta.Append("OR ISNULL(" & colPrezzoIvato & ", 0) <> 0 ")
            sqlReimposta.Append("OR ISNULL(" & colSc1 & ", 0) <> 0 ")
            sqlReimposta.Append("OR ISNULL(" & colSc2 & ", 0) <> 0 ")
            sqlReimposta.Append("OR ISNULL(" & colSc3 & ", 0) <> 0")

            cl._sql_comando(sqlReimposta.ToString())

        Catch ex As Exception
            MessageBox.Show("Errore durante l'azzeramento delle colonne temporanee articoli." & vbCrLf & "Operazione: " & origineOperazione & vbCrLf & ex.Message, "Selezione articoli", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    'Revisione codice 20260707 - Funzione per quotare in modo sicuro i nomi colonna usati nella SQL generata
    Private Function CampoSqlDinamico_Autofficina_20260707(ByVal nomeCampo As String) As String

        ' Nothing yields an empty bracket pair. Otherwise every "]" is doubled and the name is
        ' wrapped, so "Qta]X" becomes "[Qta]]X]".
        If nomeCampo Is Nothing Then
            Return "[]"
        End If

        Return "[" & nomeCampo.Replace("]", "]]") & "]"

    End Function

End Class
