Imports System.Data.SqlClient

Module ModSQl_VerificaEliminazione

    ''' <summary>
    ''' Module-wide flag set to True when the user picks the Ignore choice ("Non chiedere più") in
    ''' the multi-delete dialog of SQL_ConsentiEliminArticolo. Callers can read it to skip the
    ''' dialog for the remaining articles. Nothing in this module sets it back to False.
    ''' </summary>
    Public bitEliminaTutti As Boolean

    ''' <summary>
    ''' Returns True when at least one row of ARTICOLI_POS_VB has IDCategoria equal to the given ID.
    ''' This table uses the column IDCategoria, not IDcategorie as in ARTICOLI.
    ''' </summary>
    Function SQL_verEsistIDCategInARTICOLI_POS_VB(ByVal intIDcategoria As Integer) As Boolean
        ' COUNT(*) always returns exactly one row, so ExecuteScalar yields a number even when
        ' nothing matches.
        Dim strQuery As String = " SELECT COUNT(*) FROM ARTICOLI_POS_VB WHERE IDCategoria = @ID"

        Using cnn As New SqlConnection(strConnServer)
            Dim cmd As New SqlCommand(strQuery, cnn)
            ' The ID is sent as a string parameter, so AddWithValue types it as NVarChar and SQL
            ' Server converts it when comparing with the column. For example, 42 is sent as "42".
            cmd.Parameters.AddWithValue("@ID", CStr(intIDcategoria))
            ' If opening the connection or running the query throws, the exception is swallowed
            ' and the function returns True. A failed check therefore reads as
            ' "in use".
            Try
                cnn.Open()
                ' Any count above zero means the category is in use. For example, a count of 3
                ' gives True and 0 gives False.
                Dim intRis As Integer = Convert.ToInt32(cmd.ExecuteScalar)
                If intRis = 0 Then
                    SQL_verEsistIDCategInARTICOLI_POS_VB = False
                Else
                    SQL_verEsistIDCategInARTICOLI_POS_VB = True
                End If
            Catch ex As Exception
                SQL_verEsistIDCategInARTICOLI_POS_VB = True
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Same check as above against ARTICOLI, whose category column is IDcategorie. On any exception
    ''' it returns True.
    ''' </summary>
    Function SQL_verEsistIDCategInARTICOLI(ByVal intIDcategoria As Integer) As Boolean
        Dim strQuery As String = " SELECT COUNT(*) FROM ARTICOLI WHERE IDcategorie = @ID"

        Using cnn As New SqlConnection(strConnServer)
            Dim cmd As New SqlCommand(strQuery, cnn)
            cmd.Parameters.AddWithValue("@ID", CStr(intIDcategoria))
            Try
                cnn.Open()
                Dim intRis As Integer = Convert.ToInt32(cmd.ExecuteScalar)
                If intRis = 0 Then
                    SQL_verEsistIDCategInARTICOLI = False
                Else
                    SQL_verEsistIDCategInARTICOLI = True
                End If
            Catch ex As Exception
                SQL_verEsistIDCategInARTICOLI = True
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Same check against ARTICOLI_CLIENTE, the articles linked to customers, also by the
    ''' IDcategorie column.
    ''' </summary>
    Function SQL_verEsistIDCategInARTICOLI_CLIENTE(ByVal intIDcategoria As Integer) As Boolean
        Dim strQuery As String = " SELECT COUNT(*) FROM ARTICOLI_CLIENTE WHERE IDcategorie = @ID"

        Using cnn As New SqlConnection(strConnServer)
            Dim cmd As New SqlCommand(strQuery, cnn)
            cmd.Parameters.AddWithValue("@ID", CStr(intIDcategoria))
            Try
                cnn.Open()
                Dim intRis As Integer = Convert.ToInt32(cmd.ExecuteScalar)
                If intRis = 0 Then
                    SQL_verEsistIDCategInARTICOLI_CLIENTE = False
                Else
                    SQL_verEsistIDCategInARTICOLI_CLIENTE = True
                End If
            Catch ex As Exception
                SQL_verEsistIDCategInARTICOLI_CLIENTE = True
            End Try
        End Using
    End Function


    ''' <summary>
    ''' Runs all three category checks, then blocks the deletion with an information box listing
    ''' every table where the category appears. It returns True only when none of the checks found a
    ''' row. There is no confirm option: a category in use can never be deleted through this
    ''' function.
    ''' </summary>
    Function SQL_ConsentiEliminCategorie(ByVal intIDCategoria As Integer) As Boolean
        Dim strTabella As String

        Dim strDicitura As Boolean

        Dim attenzione As String

        ' Every check runs even after an earlier match, so the message can list all the tables
        ' involved, not just the first. attenzione starts as Nothing, which VB treats as an empty
        ' string when concatenating.
        If SQL_verEsistIDCategInARTICOLI_POS_VB(intIDCategoria) = True Then
            strTabella = "Vendita a banco Categorie dei pulsanti"
            ' Each hit appends one line " -<label>" to the list shown to the user.
            attenzione = attenzione & " -" & strTabella & vbNewLine
            strDicitura = False
        Else
            strTabella = Nothing
            strDicitura = True
        End If

        Dim strTabella1 As String
        Dim strDicitura1 As Boolean

        If SQL_verEsistIDCategInARTICOLI(intIDCategoria) Then
            strTabella1 = "Anagrafica Articoli"
            attenzione = attenzione & " -" & strTabella1 & vbNewLine
            strDicitura1 = False
        Else
            strTabella1 = Nothing
            strDicitura1 = True
        End If

        Dim strTabella2 As String
        Dim strDicitura2 As Boolean

        If SQL_verEsistIDCategInARTICOLI_CLIENTE(intIDCategoria) Then
            strTabella2 = "Anagrafica Clienti Articoli associati"
            attenzione = attenzione & " -" & strTabella2 & vbNewLine
            strDicitura2 = False
        Else
            strTabella2 = Nothing
            strDicitura2 = True
        End If

        Dim bitConsenti As Boolean
        Dim bitRis As Boolean

        Dim dialogRis As DialogResult
        ' The nested Ifs amount to "allowed only if all three flags are True". For example, a
        ' match only in ARTICOLI_CLIENTE makes strDicitura2 False, so bitConsenti ends up False.
        If strDicitura = False Then
            bitConsenti = False
        Else
            If strDicitura1 = False Then
                bitConsenti = False
            Else
                If strDicitura2 = False Then
                    bitConsenti = False
                Else
                    bitConsenti = True
                End If
            End If
        End If

        If bitConsenti = False Then
            bitRis = False
            ' The box has only an OK button, so the result in dialogRis does not change the
            ' outcome.
            dialogRis = MessageBox.Show("Ci sono degli articoli associati a tale categoria in:" & vbNewLine & vbNewLine & attenzione & "", " ATTENZIONE Impossibile Eliminare ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

        Else
            bitRis = True
        End If

        SQL_ConsentiEliminCategorie = bitRis
    End Function

    ''' <summary>
    ''' Checks six tables for the article. When any of them references it, the user is asked to
    ''' confirm instead of being blocked. eliminazioneMultipla picks the dialog: the custom form
    ''' with a "don't ask again" choice for bulk deletes, or a plain Yes/No box for a single delete.
    ''' This function only returns the decision. It does not delete rows in the other tables and
    ''' does not itself read bitEliminaTutti.
    ''' </summary>
    Function SQL_ConsentiEliminArticolo(ByVal intIDArticolo As Integer, ByVal eliminazioneMultipla As Boolean) As Boolean
        Dim strTabella As String

        Dim strDicitura As Boolean

        Dim attenzione As String

        ' The three dedicated helpers and the generic SQL_verEsistIDInTabella all query through
        ' strConnServer. Any of them returns True on error.
        If SQL_verEsistIDArtInARTICOLI_POS_VB(intIDArticolo) Then
            strTabella = "Vendita a banco Articoli dei pulsanti"
            attenzione = attenzione & " -" & strTabella & vbNewLine
            strDicitura = False
        Else
            strTabella = Nothing
            strDicitura = True
        End If

        Dim strTabella1 As String
        Dim strDicitura1 As Boolean

        If SQL_verEsistIDArtInARTICOLI_AGENTE(intIDArticolo) Then
            strTabella1 = "Articoli associati Agente"
            attenzione = attenzione & " -" & strTabella1 & vbNewLine
            strDicitura1 = False
        Else
            strTabella1 = Nothing
            strDicitura1 = True
        End If

        Dim strTabella2 As String
        Dim strDicitura2 As Boolean

        If SQL_verEsistIDArtInARTICOLI_CLIENTE(intIDArticolo) Then
            strTabella2 = "Anagrafica Clienti Articoli associati"
            attenzione = attenzione & " -" & strTabella2 & vbNewLine
            strDicitura2 = False
        Else
            strTabella2 = Nothing
            strDicitura2 = True
        End If

        Dim strTabella3 As String
        Dim strDicitura3 As Boolean

        If SQL_verEsistIDArtInMovimenti(intIDArticolo) Then
            strTabella3 = "Tabella Movimenti Articoli"
            attenzione = attenzione & " -" & strTabella3 & vbNewLine
            strDicitura3 = False
        Else
            strTabella3 = Nothing
            strDicitura3 = True
        End If

        Dim strTabella4 As String
        Dim strDicitura4 As Boolean

        ' Sale document detail rows reference the article through IDarticolo.
        If SQL_verEsistIDInTabella(intIDArticolo, "TabDocumenti_Dettaglio", "IDarticolo") = True Then
            strTabella4 = "Documenti di Vendita"
            attenzione = attenzione & " -" & strTabella4 & vbNewLine
            strDicitura4 = False
        Else
            strTabella4 = Nothing
            strDicitura4 = True
        End If

        Dim strTabella5 As String
        Dim strDicitura5 As Boolean

        ' ARTICOLI_PROD is matched on IDArtProd, so this catches the article when it is used as a
        ' component of an assembled article.
        If SQL_verEsistIDInTabella(intIDArticolo, "ARTICOLI_PROD", "IDArtProd") = True Then
            strTabella5 = "Componente articolo assemblato"
            attenzione = attenzione & " -" & strTabella5 & vbNewLine
            strDicitura5 = False
        Else
            strTabella5 = Nothing
            strDicitura5 = True
        End If

        Dim bitConsenti As Boolean
        Dim bitEsito As Boolean

        Dim dialogRis As DialogResult

        ' Same cascade as in the other functions: any single False flag among the six makes
        ' bitConsenti False.
        If strDicitura = False Then
            bitConsenti = False
        Else
            If strDicitura1 = False Then
                bitConsenti = False
            Else
                If strDicitura2 = False Then
                    bitConsenti = False
                Else
                    If strDicitura3 = False Then
                        bitConsenti = False
                    Else
                        If strDicitura4 = False Then
                            bitConsenti = False
                        Else
                            If strDicitura5 = False Then
                                bitConsenti = False
                            Else
                                bitConsenti = True
                            End If
                        End If
                    End If
                End If
            End If
        End If

        If bitConsenti = False Then
            ' In a bulk delete the custom form is used so that the user can answer once for all
            ' remaining articles.
            If eliminazioneMultipla = True Then
                Dim frm As New FormConsentiEliminazione
                ' Label2 shows the description of the article being asked about, so the user can
                ' tell which item of the batch this is.
                frm.Label2.Text = SQL_RicavaDescrizArt(intIDArticolo)
                frm.Label1.Text = "Attenzione l'articolo è utilizzato in altre procedure! " & vbNewLine &
                                "Se si procede l'articolo verrà cancellato anche nelle altre tabelle." & vbNewLine & vbNewLine & vbNewLine &
                              attenzione & vbNewLine & vbNewLine & vbNewLine & "SI = Procedi - No = Annulla " & vbNewLine &
                              "Non chiedere più = Eliminerà gli articoli non mostrando più questo messaggio."
                ' Modal dialog: execution waits here until the form closes and sets its
                ' DialogResult.
                frm.ShowDialog()
                ' The form's result is mapped as follows: OK means delete, Cancel means keep, and
                ' Ignore means delete and stop asking. Any other result leaves bitEsito at its
                ' default, False, so the article is kept.
                If frm.DialogResult = DialogResult.OK Then
                    bitEsito = True
                ElseIf frm.DialogResult = DialogResult.Cancel Then
                    bitEsito = False
                ElseIf frm.DialogResult = DialogResult.Ignore Then
                    ' Setting the module flag here is what lets the caller skip this dialog for
                    ' the rest of the batch.
                    bitEliminaTutti = True
                    bitEsito = True
                End If
                frm.Dispose()
            Else
                ' Single delete: a Yes/No box listing the tables that use the article. Only Yes
                ' allows the deletion.
                dialogRis = MessageBox.Show("Attenzione l'articolo è utilizzato in altre procedure! " & vbNewLine &
                                        "Se si procede l'articolo verrà cancellato anche nelle altre tabelle." & vbNewLine & vbNewLine & vbNewLine &
                                      attenzione & "SI = Procedi - No = Annulla", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If dialogRis = Windows.Forms.DialogResult.Yes Then
                    'ok consente l'eliminazione
                    bitEsito = True
                Else
                    bitEsito = False
                End If
            End If
        ElseIf bitConsenti = True Then
            ' No table references the article, so the deletion is allowed without asking.
            bitEsito = True
        End If
        ' True means the caller may delete the article. False means the user refused or closed the
        ' dialog some other way.
        SQL_ConsentiEliminArticolo = bitEsito
    End Function

    ''' <summary>
    ''' Returns True when MovimentazioneArticoli has at least one stock movement for the article. It
    ''' returns True on error.
    ''' </summary>
    Function SQL_verEsistIDArtInMovimenti(ByVal intIDArticolo As Integer) As Boolean
        Dim strQuery As String = " SELECT COUNT(*) FROM MovimentazioneArticoli WHERE IDArticolo = @ID"

        Using cnn As New SqlConnection(strConnServer)
            Dim cmd As New SqlCommand(strQuery, cnn)
            cmd.Parameters.AddWithValue("@ID", CStr(intIDArticolo))
            Try
                cnn.Open()
                Dim intRis As Integer = Convert.ToInt32(cmd.ExecuteScalar)
                If intRis = 0 Then
                    SQL_verEsistIDArtInMovimenti = False
                Else
                    SQL_verEsistIDArtInMovimenti = True
                End If
            Catch ex As Exception
                SQL_verEsistIDArtInMovimenti = True
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Returns True when the article is assigned to a point-of-sale button in ARTICOLI_POS_VB
    ''' (matched on IDArticolo).
    ''' </summary>
    Function SQL_verEsistIDArtInARTICOLI_POS_VB(ByVal intIDArticolo As Integer) As Boolean
        Dim strQuery As String = " SELECT COUNT(*) FROM ARTICOLI_POS_VB WHERE IDArticolo = @ID"
        Using cnn As New SqlConnection(strConnServer)
            Dim cmd As New SqlCommand(strQuery, cnn)
            cmd.Parameters.AddWithValue("@ID", CStr(intIDArticolo))
            Try
                cnn.Open()
                Dim intRis As Integer = Convert.ToInt32(cmd.ExecuteScalar)
                If intRis = 0 Then
                    SQL_verEsistIDArtInARTICOLI_POS_VB = False
                Else
                    SQL_verEsistIDArtInARTICOLI_POS_VB = True
                End If
            Catch ex As Exception
                SQL_verEsistIDArtInARTICOLI_POS_VB = True
            End Try
        End Using
    End Function


    ''' <summary>
    ''' Returns True when ARTICOLI_AGENTE links the article to any agent.
    ''' </summary>
    Function SQL_verEsistIDArtInARTICOLI_AGENTE(ByVal intIDArticolo As Integer) As Boolean
        Dim strQuery As String = " SELECT COUNT(*) FROM ARTICOLI_AGENTE WHERE IDArticolo = @ID"
        Using cnn As New SqlConnection(strConnServer)
            Dim cmd As New SqlCommand(strQuery, cnn)
            cmd.Parameters.AddWithValue("@ID", CStr(intIDArticolo))
            Try
                cnn.Open()
                Dim intRis As Integer = Convert.ToInt32(cmd.ExecuteScalar)
                If intRis = 0 Then
                    SQL_verEsistIDArtInARTICOLI_AGENTE = False
                Else
                    SQL_verEsistIDArtInARTICOLI_AGENTE = True
                End If
            Catch ex As Exception
                SQL_verEsistIDArtInARTICOLI_AGENTE = True
            End Try
        End Using
    End Function


    ''' <summary>
    ''' Returns True when ARTICOLI_CLIENTE links the article to any customer. It uses the IDArticolo
    ''' column here, unlike the category check above.
    ''' </summary>
    Function SQL_verEsistIDArtInARTICOLI_CLIENTE(ByVal intIDArticolo As Integer) As Boolean
        Dim strQuery As String = " SELECT COUNT(*) FROM ARTICOLI_CLIENTE WHERE IDArticolo = @ID"
        Using cnn As New SqlConnection(strConnServer)
            Dim cmd As New SqlCommand(strQuery, cnn)
            cmd.Parameters.AddWithValue("@ID", CStr(intIDArticolo))
            Try
                cnn.Open()
                Dim intRis As Integer = Convert.ToInt32(cmd.ExecuteScalar)
                If intRis = 0 Then
                    SQL_verEsistIDArtInARTICOLI_CLIENTE = False
                Else
                    SQL_verEsistIDArtInARTICOLI_CLIENTE = True
                End If
            Catch ex As Exception
                SQL_verEsistIDArtInARTICOLI_CLIENTE = True
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Returns True when the article itself exists in ARTICOLI. None of the deletion checks in this
    ''' module call it.
    ''' </summary>
    Function SQL_verEsistIDArticolo(ByVal intIDArticolo As Integer) As Boolean
        Dim strQuery As String = " SELECT COUNT(*) FROM ARTICOLI WHERE IDArticolo = @ID"

        Using cnn As New SqlConnection(strConnServer)
            Dim cmd As New SqlCommand(strQuery, cnn)
            cmd.Parameters.AddWithValue("@ID", CStr(intIDArticolo))
            Try
                cnn.Open()
                Dim intRis As Integer = Convert.ToInt32(cmd.ExecuteScalar)
                If intRis = 0 Then
                    SQL_verEsistIDArticolo = False
                Else
                    SQL_verEsistIDArticolo = True
                End If
            Catch ex As Exception
            End Try
        End Using
    End Function


    ''' <summary>
    ''' Unlike the other checks, this one runs across every company archive listed in AZIENDA, not
    ''' just the current database. Deletion is allowed only if the VAT code is unused in all four
    ''' tables of every archive.
    ''' </summary>
    Function SQL_ConsentiEliminCodiciIva(ByVal intIDCodIva As Integer) As Boolean
        Dim strTabella As String

        Dim strDicitura As Boolean

        Dim attenzione As String

        Dim strTabella1 As String
        Dim strDicitura1 As Boolean

        Dim strTabella2 As String
        Dim strDicitura2 As Boolean

        Dim strTabella3 As String
        Dim strDicitura3 As Boolean

        Dim bitConsenti As Boolean
        Dim bitEsito As Boolean

        'dichiaro un dataset e ciclo i vari archivi
        Dim strquery2 As String = "SELECT * FROM AZIENDA "

        ' This connection is opened and closed by hand, outside any Try. If the AZIENDA query
        ' fails, the exception goes straight to the caller instead of being turned into False.
        Dim cnn2 As New SqlConnection(Mod_CreaFileConfig._connectStringAMDatabase)
        Dim da2 As New SqlDataAdapter(strquery2, cnn2)
        Dim dt2 As New DataSet()

        ' Fill would open and close the connection by itself. The explicit Open and Close keep the
        ' connection open only for the duration of the fill.
        cnn2.Open()
        da2.Fill(dt2, "AZIENDA")
        Dim conto As Integer
        Dim contoAll As Integer
        ' contoAll is the number of archives. At the end it is compared with conto, the number of
        ' archives where the code was found nowhere.
        contoAll = dt2.Tables(0).Rows.Count
        cnn2.Close()
        Dim nomeArch As String
        ' The four flags are reassigned on each pass, so each archive is judged on its own.
        ' attenzione, however, keeps growing, so a table label appears once for each archive where
        ' it matched.
        For y As Integer = 0 To dt2.Tables(0).Rows.Count - 1

            ' The NomeArchivio value is the database name that SQL_verEsistIDInTabellaInArchivi
            ' substitutes into the connection string.
            nomeArch = dt2.Tables(0).Rows(y)("NomeArchivio").ToString()

            ' TAB_PARAMETRI.AliquotaPredef holds the default VAT rate in the settings, so a VAT
            ' code used as the default also blocks the deletion.
            If SQL_verEsistIDInTabellaInArchivi(intIDCodIva, "TAB_PARAMETRI", "AliquotaPredef", nomeArch) Then
                strTabella = "Scheda Impostazioni"
                attenzione = attenzione & " -" & strTabella & vbNewLine
                strDicitura = False
            Else
                strTabella = Nothing
                strDicitura = True
            End If

            If SQL_verEsistIDInTabellaInArchivi(intIDCodIva, "ARTICOLI", "IDCodiceIva", nomeArch) Then
                strTabella1 = "Articoli registrati "
                attenzione = attenzione & " -" & strTabella1 & vbNewLine
                strDicitura1 = False
            Else
                strTabella1 = Nothing
                strDicitura1 = True
            End If

            If SQL_verEsistIDInTabellaInArchivi(intIDCodIva, "TabDocumenti_Dettaglio", "IDCodiceIva", nomeArch) Then
                strTabella2 = "Documenti di vendita"
                attenzione = attenzione & " -" & strTabella2 & vbNewLine
                strDicitura2 = False
            Else
                strTabella2 = Nothing
                strDicitura2 = True
            End If


            If SQL_verEsistIDInTabellaInArchivi(intIDCodIva, "ANAGRAFICA", "IDCodiceIva", nomeArch) Then
                strTabella3 = "Anagrafica"
                attenzione = attenzione & " -" & strTabella3 & vbNewLine
                strDicitura3 = False
            Else
                strTabella3 = Nothing
                strDicitura3 = True
            End If

            ' Same cascade as elsewhere: the archive counts as clean only if none of the four
            ' lookups matched.
            If strDicitura = False Then
                bitConsenti = False
            Else
                If strDicitura1 = False Then
                    bitConsenti = False
                Else
                    If strDicitura2 = False Then
                        bitConsenti = False
                    Else
                        If strDicitura3 = False Then
                            bitConsenti = False
                        Else
                            bitConsenti = True
                        End If
                    End If
                End If
            End If
            ' conto counts the clean archives. For example, with 3 archives and the code used in
            ' ARTICOLI of one of them, conto ends at 2.
            If bitConsenti = True Then
                conto = conto + 1
            End If

        Next

        ' The deletion is allowed only when every archive was clean. In the example above 2 ≠ 3,
        ' so it is blocked. With no rows in AZIENDA both values are 0, so the deletion is allowed
        ' without any check.
        If conto = contoAll Then
            bitEsito = True
        Else
            Dim dialogRis As DialogResult
            ' The list shows the labels found across all archives, but not which archive each came
            ' from.
            dialogRis = MessageBox.Show("Ci sono aliquote associate in:" & vbNewLine & vbNewLine & attenzione & "", " ATTENZIONE Impossibile Eliminare ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            bitEsito = False
        End If

        SQL_ConsentiEliminCodiciIva = bitEsito

    End Function

    ''' <summary>
    ''' Checks nine places where an account ID can be stored, including the purchase, sales and
    ''' services defaults in TAB_PARAMETRI and the accounting entries. It blocks the deletion and
    ''' lists every match. All lookups use strConnServer.
    ''' </summary>
    Function SQL_ConsentiEliminTipoConto(ByVal intIDTipoConto As Integer) As Boolean

        Dim strTabella As String

        Dim strDicitura As Boolean

        Dim attenzione As String

        Dim strTipoContoAcqu As String

        Dim strDicitura1 As Boolean

        Dim strTabella2 As String
        Dim strDicitura2 As Boolean

        Dim strTabella3 As String
        Dim strDicitura3 As Boolean

        Dim strTabella4 As String
        Dim strDicitura4 As Boolean

        Dim strTabella5 As String
        Dim strDicitura5 As Boolean

        Dim strTabella6 As String
        Dim strDicitura6 As Boolean

        Dim strTabella7 As String
        Dim strDicitura7 As Boolean

        Dim strTabella8 As String
        Dim strDicitura8 As Boolean

        Dim bitConsenti As Boolean
        Dim bitEsito As Boolean

        ' Despite their names, strTipoContoAcqu and strDicitura belong to the purchase-account
        ' default (IDContoAcq), while strTabella pairs with strDicitura1 for the sales default.
        If SQL_verEsistIDInTabella(intIDTipoConto, "TAB_PARAMETRI", "IDContoAcq") Then
            strTipoContoAcqu = "Conto Acquisto predefinito in Scheda Impostazioni"
            attenzione = attenzione & " -" & strTipoContoAcqu & vbNewLine
            strDicitura = False
        Else
            strTipoContoAcqu = Nothing
            strDicitura = True
        End If

        ' TAB_PARAMETRI is queried three times, once per default column, so each default in use
        ' shows up as a separate line.
        If SQL_verEsistIDInTabella(intIDTipoConto, "TAB_PARAMETRI", "IDContoVend") Then
            strTabella = "Conto Vendita predefinito in Scheda Impostazioni"
            attenzione = attenzione & " -" & strTabella & vbNewLine
            strDicitura1 = False
        Else
            strTabella = Nothing
            strDicitura1 = True
        End If

        If SQL_verEsistIDInTabella(intIDTipoConto, "ARTICOLI", "IDContoAcquisti") Then
            strTabella2 = "Conto Acquisto predefinito in ARTICOLI"
            attenzione = attenzione & " -" & strTabella2 & vbNewLine
            strDicitura2 = False
        Else
            strTabella2 = Nothing
            strDicitura2 = True
        End If

        If SQL_verEsistIDInTabella(intIDTipoConto, "ARTICOLI", "IDContoVendita") Then
            strTabella3 = "Conto Vendita predefinito in ARTICOLI"
            attenzione = attenzione & " -" & strTabella3 & vbNewLine
            strDicitura3 = False
        Else
            strTabella3 = Nothing
            strDicitura3 = True
        End If

        If SQL_verEsistIDInTabella(intIDTipoConto, "ARTICOLI_PROD", "IDTipoConto") Then
            strTabella4 = "Componente articolo assemblato"
            attenzione = attenzione & " -" & strTabella4 & vbNewLine
            strDicitura4 = False
        Else
            strTabella4 = Nothing
            strDicitura4 = True
        End If

        If SQL_verEsistIDInTabella(intIDTipoConto, "TabDocumenti_Dettaglio", "IDTipoConto") Then
            strTabella5 = "Documento di vendita"
            attenzione = attenzione & " -" & strTabella5 & vbNewLine
            strDicitura5 = False
        Else
            strTabella5 = Nothing
            strDicitura5 = True
        End If

        ' The column name is passed as "IDTipoCOnto". Whether a mixed-case name matches depends on
        ' the database collation.
        If SQL_verEsistIDInTabella(intIDTipoConto, "TabRegFatturaPagamenti_Dettaglio", "IDTipoCOnto") Then
            strTabella6 = "Registrazione Documento fornitore"
            attenzione = attenzione & " -" & strTabella6 & vbNewLine
            strDicitura6 = False
        Else
            strTabella6 = Nothing
            strDicitura6 = True
        End If


        If SQL_verEsistIDInTabella(intIDTipoConto, "TAB_PARAMETRI", "IDContoServ") Then
            strTabella7 = "Conto Servizi predefinito in Scheda Impostazioni"
            attenzione = attenzione & " -" & strTabella7 & vbNewLine
            strDicitura7 = False
        Else
            strTabella7 = Nothing
            strDicitura7 = True
        End If

        If SQL_verEsistIDInTabella(intIDTipoConto, "TabPrimaNotaContabile", "IDTipoConto") Then
            strTabella8 = "Conto Utilizzato in una scrittura Prima Nota Contabile"
            attenzione = attenzione & " -" & strTabella8 & vbNewLine
            strDicitura8 = False
        Else
            strTabella8 = Nothing
            strDicitura8 = True
        End If


        ' Nine nested levels, all reducing to "allowed only if every flag is True". A single match
        ' in any table, for example TabPrimaNotaContabile, makes bitConsenti False.
        If strDicitura = False Then
            bitConsenti = False
        Else
            If strDicitura1 = False Then
                bitConsenti = False
            Else
                If strDicitura2 = False Then
                    bitConsenti = False
                Else
                    If strDicitura3 = False Then
                        bitConsenti = False
                    Else
                        If strDicitura4 = False Then
                            bitConsenti = False
                        Else
                            If strDicitura5 = False Then
                                bitConsenti = False
                            Else
                                If strDicitura6 = False Then
                                    bitConsenti = False
                                Else
                                    If strDicitura7 = False Then
                                        bitConsenti = False
                                    Else
                                        If strDicitura8 = False Then
                                            bitConsenti = False
                                        Else
                                            bitConsenti = True
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

        If bitConsenti = False Then
            bitEsito = False
            Dim dialogRis As DialogResult
            ' OK-only information box: the result is stored but never checked, and the deletion
            ' stays blocked.
            dialogRis = MessageBox.Show("Ci sono Conti associati in:" & vbNewLine & vbNewLine & attenzione & "", " ATTENZIONE Impossibile Eliminare ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        Else
            bitEsito = True
        End If

        SQL_ConsentiEliminTipoConto = bitEsito

    End Function

    ''' <summary>
    ''' Generic existence check run against another archive database. The table and column names are
    ''' concatenated into the SQL text, and only the ID is a parameter, so callers must pass literal
    ''' table and column names.
    ''' </summary>
    Function SQL_verEsistIDInTabellaInArchivi(ByVal intID As Integer, ByVal strNomeTab As String, ByVal strNomecampo As String, ByVal strNomeArchivio As String) As Boolean
        ' For example, with table ARTICOLI and column IDCodiceIva the query becomes "SELECT
        ' COUNT(*) FROM ARTICOLI WHERE IDCodiceIva = @ID".
        Dim strQuery As String = " SELECT COUNT(*) FROM " & strNomeTab & " WHERE " & strNomecampo & " = @ID"
        ' Every occurrence of the text "AMDatabase" in the AM connection string is replaced with
        ' the archive name. This points the connection to that archive's database, with the same
        ' server and credentials.
        Using cnn As New SqlConnection(_connectStringAMDatabase.Replace("AMDatabase", strNomeArchivio))
            Dim cmd As New SqlCommand(strQuery, cnn)
            ' It returns False when no row matches and True when any
            ' exception occurs, such as a missing archive database or table.
            cmd.Parameters.AddWithValue("@ID", CStr(intID))
            Try
                cnn.Open()
                Dim intRis As Integer = Convert.ToInt32(cmd.ExecuteScalar)
                If intRis = 0 Then
                    SQL_verEsistIDInTabellaInArchivi = False
                Else
                    SQL_verEsistIDInTabellaInArchivi = True
                End If
            Catch ex As Exception
                SQL_verEsistIDInTabellaInArchivi = True
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Same generic check as the function above, but against the current database via
    ''' strConnServer. Most of the deletion checks in this module call it with a literal table and
    ''' column name.
    ''' </summary>
    Function SQL_verEsistIDInTabella(ByVal intID As Integer, ByVal strNomeTab As String, ByVal strNomecampo As String) As Boolean
        ' Only @ID is parameterized. An unknown table or column name makes the query throw, which
        ' is caught and reported as True.
        Dim strQuery As String = " SELECT COUNT(*) FROM " & strNomeTab & " WHERE " & strNomecampo & " = @ID"
        Using cnn As New SqlConnection(strConnServer)
            Dim cmd As New SqlCommand(strQuery, cnn)
            cmd.Parameters.AddWithValue("@ID", CStr(intID))
            Try
                cnn.Open()
                Dim intRis As Integer = Convert.ToInt32(cmd.ExecuteScalar)
                If intRis = 0 Then
                    SQL_verEsistIDInTabella = False
                Else
                    SQL_verEsistIDInTabella = True
                End If
            Catch ex As Exception
                SQL_verEsistIDInTabella = True
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Blocks deleting a customer category while any record in ANAGRAFICA or any document in
    ''' TabDocumenti still carries it. Both places are matched on IDcategoriaCliente.
    ''' </summary>
    Function SQL_ConsentiEliminCategorieClienti(ByVal intIDCategoria As Integer) As Boolean

        Dim strTabella As String

        Dim strDicitura As Boolean

        Dim attenzione As String

        Dim strTabella7 As String
        Dim strDicitura7 As Boolean

        Dim bitConsenti As Boolean
        Dim bitEsito As Boolean

        ' The label shown for this match is the raw table name ANAGRAFICA.
        If SQL_verEsistIDInTabella(intIDCategoria, "ANAGRAFICA", "IDcategoriaCliente") Then
            strTabella = "ANAGRAFICA"
            attenzione = attenzione & " -" & strTabella & vbNewLine
            strDicitura = False
        Else
            strTabella = Nothing
            strDicitura = True
        End If

        ' Documents store their own copy of the customer category, so the category stays in use
        ' there even after no record in ANAGRAFICA refers to it.
        If SQL_verEsistIDInTabella(intIDCategoria, "TabDocumenti", "IDcategoriaCliente") Then
            strTabella7 = "Tabella Documenti"
            attenzione = attenzione & " -" & strTabella7 & vbNewLine
            strDicitura7 = False
        Else
            strTabella7 = Nothing
            strDicitura7 = True
        End If

        ' Allowed only when both lookups found nothing.
        If strDicitura = False Then
            bitConsenti = False
        Else
            If strDicitura7 = False Then
                bitConsenti = False
            Else
                bitConsenti = True
            End If
        End If

        If bitConsenti = False Then
            Dim dialogRis As DialogResult
            bitEsito = False
            dialogRis = MessageBox.Show("Ci sono Clienti associati a tale categoria in:" & vbNewLine & vbNewLine & attenzione & "", " ATTENZIONE Impossibile Eliminare ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

        Else
            bitEsito = True
        End If

        SQL_ConsentiEliminCategorieClienti = bitEsito
    End Function


    ''' <summary>
    ''' A size can be deleted only if no article in ARTICOLI refers to it through IDTaglia.
    ''' Movements and documents are checked separately by SQL_ConsentiEliminaTaglieInMOvimenti.
    ''' </summary>
    Function SQL_ConsentiEliminaTaglia(ByVal intIDTaglie As Integer) As Boolean

        Dim strTabella As String
        Dim strDicitura As Boolean
        Dim attenzione As String

        Dim bitConsenti As Boolean
        Dim bitEsito As Boolean

        ' On a query error the helper returns True, so the size is treated as in use.
        If SQL_verEsistIDInTabella(intIDTaglie, "ARTICOLI", "IDTaglia") Then
            strTabella = "ARTICOLI"
            attenzione = attenzione & " -" & strTabella & vbNewLine
            strDicitura = False
        Else
            strTabella = Nothing
            strDicitura = True
        End If

        ' With a single check, bitConsenti simply mirrors strDicitura.
        If strDicitura = False Then
            bitConsenti = False
        Else

            bitConsenti = True

        End If

        If bitConsenti = False Then
            bitEsito = False
            Dim dialogRis As DialogResult
            dialogRis = MessageBox.Show("Questa taglia è associata in:" & vbNewLine & vbNewLine & attenzione & "", " ATTENZIONE Impossibile Eliminare ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        Else
            bitEsito = True
        End If

        SQL_ConsentiEliminaTaglia = bitEsito
    End Function

    ''' <summary>
    ''' Blocks deleting a colour that appears in stock movements or in sale document detail rows.
    ''' Both are matched on IDColore.
    ''' </summary>
    Function SQL_ConsentiEliminaColore(ByVal intIDColore As Integer) As Boolean
        Dim strTabella As String

        Dim strDicitura As Boolean
        Dim attenzione As String

        Dim strTabella1 As String
        Dim strDicitura1 As Boolean

        Dim bitConsenti As Boolean
        Dim bitEsito As Boolean

        ' Both lookups always run, so the message can list both tables when both use the colour.
        If SQL_verEsistIDInTabella(intIDColore, "MovimentazioneArticoli", "IDColore") Then
            strTabella = "Movimentazione Articoli"
            attenzione = attenzione & " -" & strTabella & vbNewLine
            strDicitura = False
        Else
            strTabella = Nothing
            strDicitura = True
        End If
        ' TabDocumenti_Dettaglio is checked even when the movements table already matched, only to
        ' complete the list.
        If SQL_verEsistIDInTabella(intIDColore, "TabDocumenti_Dettaglio", "IDColore") Then
            strTabella1 = "Documenti di vendita"
            attenzione = attenzione & " -" & strTabella1 & vbNewLine
            strDicitura1 = False
        Else
            strTabella1 = Nothing
            strDicitura1 = True
        End If

        If strDicitura = False Then
            bitConsenti = False
        Else
            If strDicitura1 = False Then
                bitConsenti = False
            Else
                bitConsenti = True
            End If
        End If

        If bitConsenti = False Then
            bitEsito = False
            Dim dialogRis As DialogResult
            dialogRis = MessageBox.Show("Questo colore è associato in:" & vbNewLine & vbNewLine & attenzione & "", " ATTENZIONE Impossibile Eliminare ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        Else
            bitEsito = True
        End If

        SQL_ConsentiEliminaColore = bitEsito
    End Function

    ''' <summary>
    ''' Blocks deleting a contact record when documents or payments still reference it through
    ''' IDAnagrafica. Both lookups run, so the message lists each table that has rows.
    ''' </summary>
    Function SQL_ConsentiEliminAnagrafica(ByVal intIDAnagrafica As Integer) As Boolean

        Dim strTabella As String
        Dim strDicitura As Boolean
        Dim attenzione As String

        Dim strTabella1 As String
        Dim strDicitura1 As Boolean

        Dim bitConsenti As Boolean
        Dim bitEsito As Boolean

        ' A match in TabDocumenti alone is enough to block the deletion.
        If SQL_verEsistIDInTabella(intIDAnagrafica, "TabDocumenti", "IDAnagrafica") = True Then
            strTabella = "Tabella Documenti"
            attenzione = attenzione & " -" & strTabella & vbNewLine
            strDicitura = False
        Else
            strTabella = Nothing
            strDicitura = True
        End If

        ' Payments are checked separately from documents, so a contact that has only payment rows
        ' is still blocked.
        If SQL_verEsistIDInTabella(intIDAnagrafica, "TabPagamenti", "IDAnagrafica") = True Then
            strTabella1 = "Tabella Pagamenti"
            attenzione = attenzione & " -" & strTabella1 & vbNewLine
            strDicitura1 = False
        Else
            strTabella1 = Nothing
            strDicitura1 = True
        End If

        If strDicitura = False Then
            bitConsenti = False
        Else
            If strDicitura1 = False Then
                bitConsenti = False
            Else
                bitConsenti = True
            End If
        End If

        If bitConsenti = False Then
            bitEsito = False
            Dim dialogRis As DialogResult
            dialogRis = MessageBox.Show("Esistono informazioni relativi al Nominativo da eliminare in:" & vbNewLine & vbNewLine & attenzione & "", " ATTENZIONE Impossibile Eliminare ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        Else
            bitEsito = True
        End If

        SQL_ConsentiEliminAnagrafica = bitEsito
    End Function

    ''' <summary>
    ''' Blocks deleting a size that appears in stock movements or sale document detail rows, both
    ''' matched on IDTaglia. The column name differs from the IDTaglie column that
    ''' SQL_ConsentiEliminaTaglia checks in ARTICOLI.
    ''' </summary>
    Function SQL_ConsentiEliminaTaglieInMOvimenti(ByVal intIDTaglia As Integer) As Boolean

        Dim strTabella As String

        Dim strDicitura As Boolean
        Dim attenzione As String

        Dim strTabella1 As String
        Dim strDicitura1 As Boolean

        Dim bitConsenti As Boolean
        Dim bitEsito As Boolean

        ' As with the other checks, a failed query counts as "found" and stops the
        ' deletion.
        If SQL_verEsistIDInTabella(intIDTaglia, "MovimentazioneArticoli", "IDTaglia") Then
            strTabella = "Movimentazione Articoli"
            attenzione = attenzione & " -" & strTabella & vbNewLine
            strDicitura = False
        Else
            strTabella = Nothing
            strDicitura = True
        End If
        ' The second lookup runs regardless of the first, so both tables can appear in the
        ' message.
        If SQL_verEsistIDInTabella(intIDTaglia, "TabDocumenti_Dettaglio", "IDTaglia") Then
            strTabella1 = "Documenti di vendita"
            attenzione = attenzione & " -" & strTabella1 & vbNewLine
            strDicitura1 = False
        Else
            strTabella1 = Nothing
            strDicitura1 = True
        End If

        If strDicitura = False Then
            bitConsenti = False
        Else
            If strDicitura1 = False Then
                bitConsenti = False
            Else
                bitConsenti = True
            End If
        End If

        If bitConsenti = False Then
            bitEsito = False
            Dim dialogRis As DialogResult
            dialogRis = MessageBox.Show("Sono presenti movimenti associati a questa taglia:" & vbNewLine & vbNewLine & attenzione & "", " ATTENZIONE Impossibile Eliminare ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        Else
            bitEsito = True
        End If

        ' True only when neither table references the size. In every other case the user has
        ' already seen the blocking message.
        SQL_ConsentiEliminaTaglieInMOvimenti = bitEsito
    End Function

End Module
