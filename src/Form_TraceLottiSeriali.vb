Imports System.Data.SqlClient
Imports System.Text
''' <summary>
''' DSSituazLottiSeriali is the one result set here, read by both the grid and the print preview.
''' FiltraRecord rebuilds it whenever the lot text, the view option or the row limit changes. In
''' "composing products" mode it comes from one grouped query; in "contained in" mode it is built
''' row by row from the movements of each parent lot of the typed lot.
''' </summary>
Public Class Form_TraceLottiSeriali

    ''' <summary>
    ''' Holds whatever the grid last showed. In components mode it becomes the queried DataSet; in
    ''' "contained in" mode it becomes the table made by CreaDataTable and filled by
    ''' InizializzaProcedura. btnStampa hands it to the preview unchanged, so the printout always
    ''' matches the last grid content.
    ''' </summary>
    Private DSSituazLottiSeriali As New DataSet
    Private bitVisLottiEScadenze As Boolean
    ''' <summary>
    ''' Caption passed to the print preview. It is set when a description is found for the
    ''' typed lot and reset to Nothing otherwise, so an unknown or cleared lot has no caption.
    ''' </summary>
    Private NomeLotto As String
    ''' <summary>
    ''' With the designer defaults (components mode, limit 10) and an empty text box, the first
    ''' FiltraRecord call adds no lot filter and lists the first 10 grouped movements.
    ''' </summary>
    Private Sub Form_SituazioneLottiSeriali_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = VariabiliGlobali.IconaProgramma()

        PulisciCampi()

        bitVisLottiEScadenze = True
        ' Removes the designer text "Lotto Padre" so the label stays blank until a lot with a
        ' description is typed.
        lblDescrLottoPadre.Text = ""

        FiltraRecord()

        descTracciabilità()
    End Sub
    ''' <summary>
    ''' The side box is read-only, so this fixed help text is the only content it ever shows.
    ''' </summary>
    Sub descTracciabilità()
        txtTracciabilità.Text = "TRACCIABILITA' ARTICOLI CON NUMERO SERIALE / LOTTO E SCADENZA" & vbCrLf & vbCrLf &
                                "Questi articoli hanno una caratteristica che li accomuna: il numero seriale o numero di lotto ed una data di scadenza. " & vbCrLf &
                                "In questa schermata è possibile rintracciare le informazioni del prodotto e delle sue materie prime." & vbCrLf &
                                "Utilizzando il filtro - Mostra prodotti che lo compongono - ed inserendo nell'apposita casella di ricerca il codice dell'articolo prodotto, si visualizzano i componenti con lotti e scadenze dell'articolo composto." & vbCrLf &
                                "Il filtro - Mostra in quale prodotto è contenuto -, inserendo nell'apposita casella di ricerca il codice della materia prima, visualizzerà l'articolo composto che la contiene."

    End Sub
    Sub PulisciCampi()


    End Sub
    ''' <summary>
    ''' Paired with the LostFocus handler below, which calls WhiteColor on the same text box.
    ''' </summary>
    Private Sub txtLottoSeriale_GotFocus(sender As Object, e As EventArgs) Handles txtLottoSeriale.GotFocus
        VariabiliGlobali.YellowColor(txtLottoSeriale)
    End Sub
    Private Sub txtLottoSeriale_LostFocus(sender As Object, e As EventArgs) Handles txtLottoSeriale.LostFocus
        VariabiliGlobali.WhiteColor(txtLottoSeriale)

    End Sub

    Private Sub txtDescrizione_TextChanged(sender As Object, e As EventArgs)
        FiltraRecord()
    End Sub
    ''' <summary>
    ''' Every keystroke requeries the grid and then runs a second query for the description; typing
    ''' "L12" runs both three times. The label is emptied first, so a lot without a match shows
    ''' nothing.
    ''' </summary>
    Private Sub txtLottoSeriale_TextChanged(sender As Object, e As EventArgs) Handles txtLottoSeriale.TextChanged
        FiltraRecord()

        Dim desco As String = Nothing
        lblDescrLottoPadre.Text = Nothing
        NomeLotto = Nothing

        desco = RecuperaDescrizioneLottoPadre(txtLottoSeriale.Text)
        ' In a VB string comparison Nothing equals "", so an empty description is treated the same
        ' as no match and the label stays blank.
        If desco <> Nothing Then
            ' For example, description "Farina" and text "L12" give "Farina N. L12". That same
            ' text becomes the print caption.
            lblDescrLottoPadre.Text = desco & " N. " & txtLottoSeriale.Text
            NomeLotto = lblDescrLottoPadre.Text

        End If
    End Sub

    Private Sub cmbFornitore_SelectedIndexChanged(sender As Object, e As EventArgs)
        FiltraRecord()
    End Sub

    Private Sub cmbFornitore_TextChanged(sender As Object, e As EventArgs)
        FiltraRecord()
    End Sub

    Private Sub cmbCategoria_SelectedIndexChanged(sender As Object, e As EventArgs)
        FiltraRecord()
    End Sub
    ''' <summary>
    ''' Opens the preview modally on the current result set and caption. The value 2 is passed to
    ''' StampaLottiESeriali unchanged as the report type.
    ''' </summary>
    Private Sub btnStampa_Click(sender As Object, e As EventArgs) Handles btnStampa.Click
        Dim idTipoReport As Integer = 2

        Dim StampaPrevent As New StampaLottiSeriali
        StampaPrevent.StampaLottiESeriali(DSSituazLottiSeriali, idTipoReport, NomeLotto)

        StampaPrevent.ShowDialog()

    End Sub
    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' First builds a lot filter and a row limit, then branches on the two view options. Each
    ''' branch ends by binding the grid to table ARTICOLI of the result and storing that result in
    ''' DSSituazLottiSeriali.
    ''' </summary>
    Sub FiltraRecord()

        Try
            Dim str As StringBuilder = New StringBuilder

            ' The lot filter is added only in components mode. In "contained in" mode str stays
            ' empty, so appending str.ToString() to that branch's query adds nothing.
            If Trim(txtLottoSeriale.Text) <> String.Empty Then
                If opzMostraComponenti.Checked Then
                    Dim stringaApici As String = Mod_FunzioniSQL.Apici(txtLottoSeriale.Text)
                    ' For lot L12 this appends " AND MovimentazioneArticoli.SerialeLottoPadre =
                    ' 'L12'". The text passes through Mod_FunzioniSQL.Apici before being trimmed
                    ' and quoted.
                    str.Append(" AND MovimentazioneArticoli.SerialeLottoPadre = '" & Trim(stringaApici) & "'")
                End If
            End If

            Dim Mora As String

            ' Mora is inserted right after SELECT. The options 10, 50 and 100 give " TOP (n) ".
            ' "Tutti" leaves it Nothing, which & joins as an empty string, so the query has no row
            ' limit.
            If rbdieci.Checked = True Then
                Mora = " TOP (10) "
            ElseIf rbcinquanta.Checked = True Then
                Mora = " TOP (50) "
            ElseIf rbcento.Checked = True Then
                Mora = " TOP (100) "
            ElseIf rbtutti.Checked = True Then
                Mora = Nothing
            End If

            ' Header text and Scadenza binding are set again on every call. The name "Scadenza"
            ' matches both the query alias and the column in CreaDataTable, so both modes bind the
            ' same way.
            dgSerialiLotti.Columns("_SerialeLotto").HeaderText = "Lotto"

            dgSerialiLotti.Columns("_Scadenza").Visible = True
            dgSerialiLotti.Columns("_Scadenza").DataPropertyName = "Scadenza"

            Dim Giacenza As String

            If opzMostraComponenti.Checked = True Then
                dgSerialiLotti.Columns("SerialeLottoPadre").Visible = True

                dgSerialiLotti.Columns("Descrizione").Width = 200


                ' The GROUP BY also includes Caricato - Scaricato and Scadenza, so SUM and MIN
                ' only merge rows that match in all of these. A lot moved +5 and then −2 yields
                ' two rows, 5 and −2, not a single 3. In SQL, AND binds tighter than OR, so the
                ' lot filter is appended after each OR branch and applies to both article types.
                Giacenza = "SELECT " & Mora & " ARTICOLI.IDArticolo, ARTICOLI.UM, ARTICOLI.CodiceArticolo, ARTICOLI.Descrizione, " &
                            "MovimentazioneArticoli.categoria,MovimentazioneArticoli.NomeFornitoreRiferimento, MovimentazioneArticoli.SerialeLotto, " &
                   "SUM(MovimentazioneArticoli.Caricato - MovimentazioneArticoli.Scaricato) AS Giacenza, MIN(MovimentazioneArticoli.Scadenza) AS Scadenza, " &
                   "MIN(MovimentazioneArticoli.IDMovArticoli) AS IDMovArticoli, MovimentazioneArticoli.SerialeLottoPadre, MovimentazioneArticoli.DataProduzioneLotto, MovimentazioneArticoli.Causale, MovimentazioneArticoli.DataOperazione " &
                   "FROM MovimentazioneArticoli INNER JOIN  " &
                    " ARTICOLI ON MovimentazioneArticoli.IDArticolo = ARTICOLI.IDArticolo " &
                   " GROUP BY ARTICOLI.CodiceArticolo, ARTICOLI.UM, ARTICOLI.Descrizione, MovimentazioneArticoli.SerialeLotto, " &
                    "MovimentazioneArticoli.categoria, ARTICOLI.IDArticolo, MovimentazioneArticoli.IDTipologiaArticolo, MovimentazioneArticoli.SerialeLottoPadre, " &
                    "MovimentazioneArticoli.Caricato - MovimentazioneArticoli.Scaricato, ARTICOLI.IDTipologiaArticolo, MovimentazioneArticoli.Scadenza, MovimentazioneArticoli.DataProduzioneLotto,MovimentazioneArticoli.NomeFornitoreRiferimento, MovimentazioneArticoli.Causale, MovimentazioneArticoli.DataOperazione " &
                  "HAVING (MovimentazioneArticoli.SerialeLotto IS NOT NULL) AND (MovimentazioneArticoli.Caricato - MovimentazioneArticoli.Scaricato <> 0) AND (MovimentazioneArticoli.IDTipologiaArticolo = 2) " & str.ToString().Substring(0) &
                  " OR (MovimentazioneArticoli.SerialeLotto IS NOT NULL) AND (MovimentazioneArticoli.Caricato - MovimentazioneArticoli.Scaricato <> 0) AND (MovimentazioneArticoli.IDTipologiaArticolo = 3) " & str.ToString().Substring(0)

                Dim _dataSet As New DataSet
                _dataSet = VariabiliGlobali.cl._DataSet(Giacenza, "ARTICOLI")

                dgSerialiLotti.AutoGenerateColumns = False
                dgSerialiLotti.DataSource = _dataSet
                dgSerialiLotti.DataMember = "ARTICOLI"

                ' Saved so the print preview gets the same rows the grid shows.
                DSSituazLottiSeriali = _dataSet

            ElseIf opzMostraElemPadre.Checked = True Then

                ' The parent lot column is hidden in this mode and Descrizione is widened to 440
                ' to fill the space.
                dgSerialiLotti.Columns("SerialeLottoPadre").Visible = False
                dgSerialiLotti.Columns("Descrizione").Width = 440


                ' Must run before the loops below, because InizializzaProcedura adds rows to
                ' DSSituazLottiSeriali.Tables("ARTICOLI"), which only exists after this call.
                CreaDataTable()

                Dim listaSerialeLottoPadre As New ArrayList

                ' Step one: find the parent lots of the typed lot, which is passed trimmed as a
                ' parameter. Null parents are excluded, so the String assignment at 839 never
                ' meets DBNull.
                Giacenza = " SELECT  SerialeLottoPadre " &
                    " FROM   MovimentazioneArticoli AS MovimentazioneArticoli_1 " &
                        " WHERE (SerialeLotto = @SerialeLotto) AND (SerialeLottoPadre IS NOT NULL) " & str.ToString().Substring(0)

                Dim strServer As String = DB_connessione.strConnServer()
                Dim strconnessione As New System.Data.SqlClient.SqlConnection(strServer)

                Dim da As New SqlClient.SqlDataAdapter(Giacenza, strconnessione)
                da.SelectCommand.Parameters.AddWithValue("@SerialeLotto", Trim(txtLottoSeriale.Text))
                Dim ds As New DataSet
                strconnessione.Open()
                da.Fill(ds, "ARTICOLI")
                strconnessione.Close()

                Dim dr As Integer
                Dim serialePadre As String
                listaSerialeLottoPadre.Clear()
                ' Each parent is added once, even when several movements point to it. If lot M5
                ' went twice into parent P1, the list is {P1} and P1's rows are added once. With
                ' no matches the list is empty and the grid shows an empty table.
                For dr = 0 To ds.Tables(0).Rows.Count - 1
                    serialePadre = ds.Tables(0).Rows(dr)("SerialeLottoPadre")
                    If Not listaSerialeLottoPadre.Contains(serialePadre) Then listaSerialeLottoPadre.Add(serialePadre)


                Next
                ' Step two: for each parent lot, list that lot's own movements. Grouping is the
                ' same as in components mode, but there is no article type or non-zero movement
                ' filter. Mora applies per parent, so TOP (10) with three parents can give up to
                ' 30 rows.
                For Each MovimentazioneArt As String In listaSerialeLottoPadre
                    Giacenza = "SELECT " & Mora & " ARTICOLI.CodiceArticolo, ARTICOLI.UM, ARTICOLI.IDArticolo, ARTICOLI.Descrizione, " &
                    " MovimentazioneArticoli.categoria,MovimentazioneArticoli.NomeFornitoreRiferimento, MovimentazioneArticoli.SerialeLotto, " &
                    "SUM(MovimentazioneArticoli.Caricato - MovimentazioneArticoli.Scaricato) AS Giacenza, MIN(MovimentazioneArticoli.Scadenza) AS Scadenza, " &
                    "MIN(MovimentazioneArticoli.IDMovArticoli) AS IDMovArticoli, MovimentazioneArticoli.SerialeLottoPadre, MovimentazioneArticoli.DataProduzioneLotto, MovimentazioneArticoli.Causale, MovimentazioneArticoli.DataOperazione " &
                    "FROM MovimentazioneArticoli INNER JOIN  " &
                     " ARTICOLI ON MovimentazioneArticoli.IDArticolo = ARTICOLI.IDArticolo " &
                    " GROUP BY ARTICOLI.CodiceArticolo, ARTICOLI.UM,ARTICOLI.Descrizione, MovimentazioneArticoli.SerialeLotto, " &
                     "MovimentazioneArticoli.categoria, ARTICOLI.IDArticolo, " &
                      "  MovimentazioneArticoli.SerialeLottoPadre, " &
                     "MovimentazioneArticoli.Caricato - MovimentazioneArticoli.Scaricato, ARTICOLI.IDTipologiaArticolo, MovimentazioneArticoli.Scadenza, MovimentazioneArticoli.DataProduzioneLotto,MovimentazioneArticoli.NomeFornitoreRiferimento, MovimentazioneArticoli.Causale, MovimentazioneArticoli.DataOperazione  " &
                    "HAVING  (SerialeLotto = @SerialeLotto) "

                    Dim strServer2 As String = DB_connessione.strConnServer()
                    Dim strconnessione2 As New System.Data.SqlClient.SqlConnection(strServer2)

                    Dim da2 As New SqlClient.SqlDataAdapter(Giacenza, strconnessione2)
                    da2.SelectCommand.Parameters.AddWithValue("@SerialeLotto", MovimentazioneArt)
                    Dim ds2 As New DataSet
                    strconnessione2.Open()
                    da2.Fill(ds2, "ARTICOLI")
                    strconnessione2.Close()

                    Dim dr2 As Integer
                    Dim descrizione As String
                    Dim categoria As String
                    Dim serialeLotto As String
                    Dim scadenza As String
                    Dim MoraSerialeLottoPadre As String
                    Dim IDArticolo As Integer
                    Dim MoraCod As String
                    Dim MoraUM As String
                    Dim MoraGiacenza As Single
                    Dim MoraNomeFornitoreRiferimento As String
                    Dim MoraDataProduzioneLotto As String
                    Dim Moracausale As String
                    Dim MoraDataOperazione As String
                    ' Each row is copied into the built table. DBNull becomes "" for most text
                    ' fields, and 0 for code, UM and Giacenza, so InizializzaProcedura always
                    ' receives non-null arguments.
                    For dr2 = 0 To ds2.Tables(0).Rows.Count - 1
                        IDArticolo = ds2.Tables(0).Rows(dr2)("IDArticolo")

                        If ds2.Tables(0).Rows(dr2)("CodiceArticolo") Is DBNull.Value Then MoraCod = 0 Else MoraCod = ds2.Tables(0).Rows(dr2)("CodiceArticolo")
                        If ds2.Tables(0).Rows(dr2)("UM") Is DBNull.Value Then MoraUM = 0 Else MoraUM = ds2.Tables(0).Rows(dr2)("UM")

                        If ds2.Tables(0).Rows(dr2)("Giacenza") Is DBNull.Value Then MoraGiacenza = 0 Else MoraGiacenza = ds2.Tables(0).Rows(dr2)("Giacenza")


                        descrizione = ds2.Tables(0).Rows(dr2)("Descrizione")
                        If ds2.Tables(0).Rows(dr2)("NomeFornitoreRiferimento") Is DBNull.Value Then MoraNomeFornitoreRiferimento = "" Else MoraNomeFornitoreRiferimento = ds2.Tables(0).Rows(dr2)("NomeFornitoreRiferimento")
                        If ds2.Tables(0).Rows(dr2)("categoria") Is DBNull.Value Then categoria = "" Else categoria = ds2.Tables(0).Rows(dr2)("categoria")
                        If ds2.Tables(0).Rows(dr2)("SerialeLotto") Is DBNull.Value Then serialeLotto = "" Else serialeLotto = ds2.Tables(0).Rows(dr2)("SerialeLotto")
                        If ds2.Tables(0).Rows(dr2)("Scadenza") Is DBNull.Value Then scadenza = "" Else scadenza = ds2.Tables(0).Rows(dr2)("Scadenza")
                        If ds2.Tables(0).Rows(dr2)("SerialeLottoPadre") Is DBNull.Value Then MoraSerialeLottoPadre = "" Else MoraSerialeLottoPadre = ds2.Tables(0).Rows(dr2)("SerialeLottoPadre")
                        If ds2.Tables(0).Rows(dr2)("DataProduzioneLotto") Is DBNull.Value Then MoraDataProduzioneLotto = "" Else MoraDataProduzioneLotto = ds2.Tables(0).Rows(dr2)("DataProduzioneLotto")
                        If ds2.Tables(0).Rows(dr2)("Causale") Is DBNull.Value Then Moracausale = "" Else Moracausale = ds2.Tables(0).Rows(dr2)("Causale")
                        If ds2.Tables(0).Rows(dr2)("DataOperazione") Is DBNull.Value Then MoraDataOperazione = "" Else MoraDataOperazione = ds2.Tables(0).Rows(dr2)("DataOperazione")

                        ' The category id is always passed as 0 here because the query returns no
                        ' category id. Its grid column is hidden.
                        InizializzaProcedura(IDArticolo, MoraCod, descrizione, 0, categoria, MoraUM, MoraGiacenza, scadenza, MoraNomeFornitoreRiferimento, MoraSerialeLottoPadre, serialeLotto, MoraDataProduzioneLotto, Moracausale, MoraDataOperazione)
                    Next
                Next

                ' Rebinding is needed because CreaDataTable replaced the DataSet object the grid
                ' was bound to.
                dgSerialiLotti.AutoGenerateColumns = False
                dgSerialiLotti.DataSource = DSSituazLottiSeriali
                dgSerialiLotti.DataMember = "ARTICOLI"

            End If
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Appends one row to ARTICOLI in DSSituazLottiSeriali. Column names must match CreaDataTable
    ''' exactly or Item throws. AcceptChanges after each Add marks every row Unchanged, so the table
    ''' never carries pending changes.
    ''' </summary>
    Sub InizializzaProcedura(intiDArticolo As Integer, strCodArt As String, strDescrizione As String, intIDcategoria As Integer, strCategoria As String, strUM As String, valGiacenza As Single, strScadenza As String, strNomeFornitoreRiferimento As String, strSerialeLottoPadre As String, strSerialeLotto As String, strDataProduzioneLotto As String, strCausale As String, strDataOperazione As String)


        Dim nRiga As DataRow
        nRiga = DSSituazLottiSeriali.Tables("ARTICOLI").NewRow

        nRiga.Item("IDArticolo") = intiDArticolo
        nRiga.Item("CodiceArticolo") = strCodArt
        nRiga.Item("Descrizione") = strDescrizione
        nRiga.Item("IDcategorie") = intIDcategoria
        nRiga.Item("categoria") = strCategoria
        nRiga.Item("UM") = strUM
        nRiga.Item("Giacenza") = valGiacenza
        ' Scadenza and DataOperazione are DateTime columns, and "" cannot be stored in them, so an
        ' empty string becomes DBNull. Any other string is converted by the DataTable when
        ' assigned.
        nRiga.Item("Scadenza") = If(strScadenza = "", CObj(DBNull.Value), strScadenza)
        nRiga.Item("NomeFornitoreRiferimento") = strNomeFornitoreRiferimento
        nRiga.Item("SerialeLotto") = strSerialeLotto
        nRiga.Item("SerialeLottoPadre") = strSerialeLottoPadre
        ' DataProduzioneLotto is a String column, so the value is stored as text and the grid
        ' shows it without date formatting.
        nRiga.Item("DataProduzioneLotto") = strDataProduzioneLotto
        nRiga.Item("Causale") = strCausale
        nRiga.Item("DataOperazione") = If(strDataOperazione = "", CObj(DBNull.Value), strDataOperazione)

        DSSituazLottiSeriali.Tables("ARTICOLI").Rows.Add(nRiga)
        DSSituazLottiSeriali.AcceptChanges()

    End Sub

    ''' <summary>
    ''' Builds a fresh DataSet with one ARTICOLI table and swaps it into DSSituazLottiSeriali. Its
    ''' column names match the grid's DataPropertyNames and the aliases of the components query, so
    ''' both modes feed the same grid and report.
    ''' </summary>
    Private Sub CreaDataTable()

        ' Empties the old DataSet before replacing it, so the grid, still bound to it, shows no
        ' rows until FiltraRecord rebinds to the new one.
        DSSituazLottiSeriali.Clear()
        Dim DS As New DataSet()
        Dim tab As DataTable

        tab = DS.Tables.Add("ARTICOLI")
        tab.Columns.Add("IDArticolo", System.Type.GetType("System.Int32"))
        tab.Columns.Add("CodiceArticolo", System.Type.GetType("System.String"))
        tab.Columns.Add("Descrizione", System.Type.GetType("System.String"))
        tab.Columns.Add("IDcategorie", System.Type.GetType("System.Int32"))
        tab.Columns.Add("categoria", System.Type.GetType("System.String"))
        tab.Columns.Add("UM", System.Type.GetType("System.String"))
        ' Giacenza is Decimal, so the Single passed to InizializzaProcedura is converted when
        ' stored; the grid shows it with format N1.
        tab.Columns.Add("Giacenza", System.Type.GetType("System.Decimal"))
        tab.Columns.Add("Scadenza", System.Type.GetType("System.DateTime"))
        tab.Columns.Add("NomeFornitoreRiferimento", System.Type.GetType("System.String"))
        tab.Columns.Add("SerialeLotto", System.Type.GetType("System.String"))
        tab.Columns.Add("SerialeLottoPadre", System.Type.GetType("System.String"))
        tab.Columns.Add("DataProduzioneLotto", System.Type.GetType("System.String"))
        tab.Columns.Add("Causale", System.Type.GetType("System.String"))
        tab.Columns.Add("DataOperazione", System.Type.GetType("System.DateTime"))



        DSSituazLottiSeriali = DS
    End Sub
    ''' <summary>
    ''' Click fires once per user choice, while CheckedChanged would fire on both the button turned
    ''' off and the one turned on. Clicking the option already selected still triggers a requery.
    ''' </summary>
    Private Sub opzMostraComponenti_Click(sender As Object, e As EventArgs) Handles opzMostraComponenti.Click
        FiltraRecord()
    End Sub

    Private Sub opzMostraElemPadre_Click(sender As Object, e As EventArgs) Handles opzMostraElemPadre.Click
        FiltraRecord()
    End Sub

    Private Sub opzCheiniziaPerDescr_Click(sender As Object, e As EventArgs)
        FiltraRecord()
    End Sub

    Private Sub opzCheContieneDescr_Click(sender As Object, e As EventArgs)
        FiltraRecord()
    End Sub

    ''' <summary>
    ''' Returns the Descrizione from the first row that has this SerialeLotto. It returns Nothing
    ''' when there is no row or the query fails, because the catch leaves descrizione unset.
    ''' If(lottoPadre, String.Empty) turns a Nothing argument into "".
    ''' </summary>
    Public Function RecuperaDescrizioneLottoPadre(ByVal lottoPadre As String) As String
        Dim descrizione As String
        Dim Giacenza As String = "SELECT Descrizione FROM MovimentazioneArticoli WHERE SerialeLotto = @lottoPadre"
        Dim strconnessione As New SqlConnection(DB_connessione.strConnServer)
        Dim cmd As New SqlCommand(Giacenza, strconnessione)
        cmd.Parameters.AddWithValue("@lottoPadre", If(lottoPadre, String.Empty))
        Try
            strconnessione.Open()
            descrizione = cmd.ExecuteScalar
        Catch ex As Exception
        Finally
            strconnessione.Close()
        End Try
        Return descrizione
    End Function

    ''' <summary>
    ''' Clearing the text raises TextChanged, which requeries the grid and blanks the label, so
    ''' nothing else needs refreshing here.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        txtLottoSeriale.Text = Nothing

    End Sub

    ''' <summary>
    ''' Each row-limit option requeries at once, so Mora is rebuilt from whichever option is now
    ''' checked.
    ''' </summary>
    Private Sub rbdieci_Click(sender As Object, e As EventArgs) Handles rbdieci.Click
        FiltraRecord()
    End Sub

    Private Sub rbcinquanta_Click(sender As Object, e As EventArgs) Handles rbcinquanta.Click
        FiltraRecord()
    End Sub

    Private Sub rbcento_Click(sender As Object, e As EventArgs) Handles rbcento.Click
        FiltraRecord()
    End Sub

    Private Sub rbtutti_Click(sender As Object, e As EventArgs) Handles rbtutti.Click
        FiltraRecord()
    End Sub

    ''' <summary>
    ''' The dialog gets this form through InizializzaFormChiamante and as its Owner; both are set
    ''' before ShowDialog, which blocks until the dialog closes.
    ''' </summary>
    Private Sub btnElencoSeriali_Click(sender As Object, e As EventArgs) Handles btnElencoSeriali.Click
        Dim serialeXarticolo As New serialeXarticolo

        serialeXarticolo.InizializzaFormChiamante(Me)

        serialeXarticolo.Owner = Me

        serialeXarticolo.ShowDialog()

    End Sub

End Class
