Imports System.Data.SqlClient

''' <summary>
''' The caller drives this form: it sets _IntIDServizio and _Registra, calls popolaComboBox to bind
''' the lookups, and then calls either Nuovo or PopolaTextBox. Saving and deleting cast Owner to
''' DlgElencoServizi to refresh its list, so the form has to be shown with an owner of that type, or
''' the DirectCast throws.
''' </summary>
Public Class frmInsServizi
    ''' <summary>
    ''' True sends InserisciModificaNuovaRiga down the INSERT path and False down the UPDATE path.
    ''' Nuovo sets it back to True after every save.
    ''' </summary>
    Public _Registra As Boolean
    ''' <summary>
    ''' Result of controllaDati. btnInsert_Click reads it right after the call, so controllaDati has
    ''' to set it on every path.
    ''' </summary>
    Public esito As Boolean
    Public _numRiga As Integer
    ''' <summary>
    ''' IDServizi of the record being edited. 0 means no record is loaded: Modifica and
    ''' EliminaRigaCorrente then return at once, and Nuovo resets it to 0.
    ''' </summary>
    Public _IntIDServizio As Integer
    Dim prezzoImponibile As Decimal
    ''' <summary>
    ''' Holds the VAT rate of the selected code. Inserisci, Modifica and
    ''' cmbCodiceIVA_SelectedIndexChanged all overwrite it, and the value written into the saved row
    ''' is whichever was looked up last.
    ''' </summary>
    Dim AliqIVA As Decimal
    Dim ImportoRigaIvato As Decimal
    Dim qtaInserita As Single
    Dim intsconto1, intsconto2, intsconto3 As Single
    Dim strNumDoc As String
    Dim VoceSelezionata As Boolean
    ''' <summary>
    ''' Passed to AperturaForm.visTipoConto and PopolaTipoConto in btnTipoConto_Click as the
    ''' account-type filter. Nothing in this class assigns it, so it holds Nothing there.
    ''' </summary>
    Dim strTipologiaCOnto As String
    ''' <summary>
    ''' Gates the gross-price recalculation in cmbCodiceIVA_SelectedIndexChanged. It starts False,
    ''' so binding and presetting cmbCodiceIVA in popolaComboBox leaves txtImportoIvato alone. Nuovo
    ''' sets it to True, and no code in the class sets it back.
    ''' </summary>
    Dim bitModificavalore As Boolean
    Dim FormChiamante As String
    ''' <summary>
    ''' Resets the shared intElementoSel selection to 0, so an ID picked earlier in some other
    ''' lookup dialog is not applied to these combos.
    ''' </summary>
    Private Sub DlgElencoServizi_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        intElementoSel = 0
        Me.cmbDescrizioneServizio.Focus()
    End Sub
    ''' <summary>
    ''' Binds every lookup combo and then applies the defaults from TAB_PARAMETRI. It must run
    ''' before Nuovo or PopolaTextBox, because their SelectedValue assignments only match rows that
    ''' are already bound.
    ''' </summary>
    Public Sub popolaComboBox()
        ' Popolo cmbCodTariffa
        PopolaCmbCodTariffa()
        ' Binding a non-empty DataTable selects its first row, so the text is cleared to start
        ' with no tariff code shown.
        Me.cmbCodTariffa.Text = Nothing

        'Popolo cmbDEscrizioneServizio
        PopolaCmbDescrizioneServizio()
        Me.cmbDescrizioneServizio.Text = Nothing

        'Popolo Codice IVa
        PopolaCmbIva()
        ' The default VAT code comes from AliquotaPredef and is matched against the IDCodiceIva
        ' values bound by PopolaCmbIva.
        Me.cmbCodiceIVA.SelectedValue = cl._sqlScalar_int("SELECT AliquotaPredef FROM TAB_PARAMETRI", Nothing)

        'popolo Tipo Conto
        PopolaTipoConto("Ricavo")
        ' The account list was just filtered with "Ricavo", so the default IDContoVend appears
        ' only if it belongs to that filtered set.
        Me.cmbTipoConto.SelectedValue = cl._sqlScalar_int("SELECT IDContoVend FROM TAB_PARAMETRI", Nothing)

        'popolo UnitàMisura
        PopolacmbUM()
        ' The default unit is matched against IDUnitaMisura. Saving, however, stores the combo's
        ' text, not this ID.
        Me.cmbUM.SelectedValue = cl._sqlScalar_int("SELECT IDUmPredef FROM TAB_PARAMETRI", Nothing)
    End Sub
    ''' <summary>
    ''' Puts the form in insert mode and clears the inputs. InserisciModificaNuovaRiga also calls it
    ''' after every insert or update, so the form never stays on the record just saved.
    ''' </summary>
    Public Sub Nuovo()
        _Registra = True
        ' The designer caption is "Modifica"; insert mode shows "Salva" instead.
        Me.btnInsert.Text = "Salva"
        PulisciCampi()
        ' PRE-INSERISCO IL TIPO CONTO PREDEFINITO (PROVENIENTE DAI PARAMETRI
        Me.cmbTipoConto.SelectedValue = cl._sqlScalar_int("SELECT IDContoVend FROM TAB_PARAMETRI", Nothing)
        ' From here on, changing the VAT code recomputes the gross price.
        bitModificavalore = True
        _IntIDServizio = 0
        Me.cmbDescrizioneServizio.Focus()
    End Sub
    ''' <summary>
    ''' Rebinds the tariff-code list. Inserisci and Modifica call it after adding a new code, so the
    ''' new row exists in the list when they select it by SelectedValue.
    ''' </summary>
    Public Sub PopolaCmbCodTariffa()
        Dim ds As DataSet = cl._DataSet("SELECT * FROM TabServiziOfferti_CodTariffa", "TabServiziOfferti_CodTariffa")
        Me.cmbCodTariffa.DataSource = ds.Tables("TabServiziOfferti_CodTariffa")
        Me.cmbCodTariffa.DisplayMember = "CodTariffa"
        Me.cmbCodTariffa.ValueMember = "IDCodTariffa"
    End Sub
    Public Sub PopolaCmbDescrizioneServizio()
        ' Sorted by text, which is also the order the Append autocomplete walks through.
        Dim ds As DataSet = cl._DataSet("SELECT * FROM TabServiziOfferti_Descrizione Order By DescrizioneServizio", "TabServiziOfferti_Descrizione")
        Me.cmbDescrizioneServizio.DataSource = ds.Tables("TabServiziOfferti_Descrizione")
        Me.cmbDescrizioneServizio.DisplayMember = "DescrizioneServizio"
        Me.cmbDescrizioneServizio.ValueMember = "IDDescrizione"
    End Sub
    ''' <summary>
    ''' The argument filters the account types fetched by MosSQL_tabelle.DS_Tab_TipoConto.
    ''' ValueMember is IDTipoConto, which replaces the CodiceRegistro set in the designer.
    ''' </summary>
    Public Sub PopolaTipoConto(strTipologiaconto As String)
        Dim dsListino As DataSet = MosSQL_tabelle.DS_Tab_TipoConto(Nothing, strTipologiaconto)
        Me.cmbTipoConto.DataSource = dsListino.Tables("Tab_TipoConto")
        Me.cmbTipoConto.DisplayMember = "Descrizione"
        Me.cmbTipoConto.ValueMember = "IDTipoConto"
    End Sub
    Public Sub PopolacmbUM()
        ' ValueMember IDUnitaMisura is what the TAB_PARAMETRI default and the lookup dialog's
        ' selection are matched against.
        Dim dsListino As DataSet = MosSQL_tabelle.SQL_DSTabellaUnitaMisura(Nothing)
        Me.cmbUM.DataSource = dsListino.Tables("TabellaUnitaMisura")
        Me.cmbUM.DisplayMember = "UM"
        Me.cmbUM.ValueMember = "IDUnitaMisura"
    End Sub
    Public Sub PopolaCmbIva()
        ' The VAT combo's values are IDCodiceIva keys. Those keys, not percentages, are what the
        ' price handlers pass to CalcoloIVA and scorporoIVA.
        Dim dsIva As DataSet = Mod_TabCodiciIva.SQL_DSTabellaCodiciIva(Nothing)
        Me.cmbCodiceIVA.DataSource = dsIva.Tables("TabellaCodiciIva")
        Me.cmbCodiceIVA.DisplayMember = "Descrizione"
        Me.cmbCodiceIVA.ValueMember = "IDCodiceIva"
    End Sub
    ''' <summary>
    ''' Closes the form with DialogResult.OK whether or not anything was saved, and clears
    ''' intElementoSel for the next lookup.
    ''' </summary>
    Private Sub btnEsci_Click(sender As Object, e As EventArgs) Handles btnEsci.Click
        intElementoSel = 0
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
    ''' <summary>
    ''' controllaDati reports its result only through the esito field. The save runs only when that
    ''' field is True after the call.
    ''' </summary>
    Private Sub btnInsert_Click(sender As Object, e As EventArgs) Handles btnInsert.Click
        controllaDati()
        If esito = True Then
            esito = True
            Me.InserisciModificaNuovaRiga()
        End If
    End Sub
    ''' <summary>
    ''' Dispatches to Inserisci or Modifica according to _Registra. After either one, Nuovo runs,
    ''' even if the save stopped early inside it.
    ''' </summary>
    Public Sub InserisciModificaNuovaRiga()
        Try
            If _Registra = True Then

                Inserisci()
                Me.cmbDescrizioneServizio.Focus()
                Nuovo()
            Else
                ' The DialogResult is turned into its numeric text. DialogResult.Yes and
                ' MsgBoxResult.Yes both equal 6 (No is 7 in both), so Select Case compares "6"
                ' with 6 and takes the Yes branch.
                Dim strConferma As String = MessageBox.Show("Vuoi Modificare la riga corrente?", "conferma Modifica", MessageBoxButtons.YesNo)
                Select Case strConferma
                    Case CInt(MsgBoxResult.Yes)
                        Modifica()
                        Me.cmbDescrizioneServizio.Focus()
                        Nuovo()
                    Case CInt(MsgBoxResult.No)
                        Exit Sub
                End Select
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Resolves every foreign key from the combos, adding new description and tariff rows when the
    ''' user typed text that is not in the lists. It then inserts the service row and refreshes the
    ''' owner list with the owner's current filters.
    ''' </summary>
    Public Sub Inserisci()
        Dim dec_ImportoRiga As Decimal
        Dim IDCoDIva As Integer
        Dim IDTipoConto As Integer
        Dim IDCodTariffa As Integer
        Dim IDDescrizione As Integer
        Dim qtaInserita As Decimal

        'CONTROLLO IVA
        IDCoDIva = cmbCodiceIVA.SelectedValue


        'CONTROLLO CODICE TARIFFA E L'INSERIMENTO DINAMICO
        If Len2(cmbCodTariffa.Text) = 0 Then
            ' An empty tariff text gives 0, which the check further down turns into the "Inserire
            ' la descrizione della tariffa" message.
            IDCodTariffa = 0
        Else
            ' Convert.ToInt32 of a Nothing SelectedValue gives 0. So text typed into the combo
            ' that matches no list item also yields 0 and leads to a new tariff row.
            IDCodTariffa = Convert.ToInt32(cmbCodTariffa.SelectedValue)
        End If

        'CONTROLLO DESCRIZIONE  TARIFFA E L'INSERIMENTO DINAMICO
        IDDescrizione = Convert.ToInt32(cmbDescrizioneServizio.SelectedValue)
        ' 0 means either the description is empty or the typed text matches no existing
        ' description. An existing item always has a non-zero key.
        If IDDescrizione = 0 Then
            If Len2(cmbDescrizioneServizio.Text) = 0 Then
                MessageBox.Show("Inserire la descrizione del servizio.", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' This only leaves Inserisci. The caller still runs Nuovo afterwards, which clears
                ' the fields.
                Exit Sub
            Else

                ' The trimmed text is stored, so "  Tagliando " is inserted as "Tagliando".
                Dim DescrizioneServizio As String = Trim(cmbDescrizioneServizio.Text)

                Dim queryT As String = "INSERT INTO TabServiziOfferti_Descrizione ([DescrizioneServizio]) VALUES (@DescrizioneServizio); SELECT CAST(SCOPE_IDENTITY() AS int) "
                Using conn As New SqlConnection(DB_connessione.strConnServer)
                    Dim Sql As New SqlCommand(queryT, conn)

                    Sql.Parameters.AddWithValue("@DescrizioneServizio", DescrizioneServizio)

                    Try
                        conn.Open()
                        ' Recupera l'ID appena inserito: the insert itself returns the new row's key.
                        IDDescrizione = Convert.ToInt32(Sql.ExecuteScalar())
                        conn.Close()

                        ' RIPOPOLO LA TABELLA DI RIFERIMENTO
                        Me.txtIDDescrizione.Text = IDDescrizione
                        ' The combo is rebound so the new description is part of the list before
                        ' it is selected by its ID.
                        PopolaCmbDescrizioneServizio()
                        Me.cmbDescrizioneServizio.SelectedValue = IDDescrizione
                    Catch ex As Exception
                        ' If anything fails before the key is read back, the save stops here.
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    End Try
                End Using
            End If
        End If

        ' Same dynamic-insert step as for the description, here for the tariff code. An empty
        ' tariff text stops the save with a message.
        If IDCodTariffa = 0 Then
            If Len2(cmbCodTariffa.Text) = 0 Then
                MessageBox.Show("Inserire la descrizione della tariffa.", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            Else

                Dim TariffaServizio As String = Trim(cmbCodTariffa.Text)

                Dim queryT As String = "INSERT INTO TabServiziOfferti_CodTariffa ([CodTariffa]) VALUES (@CodTariffa); SELECT CAST(SCOPE_IDENTITY() AS int) "
                Using conn As New SqlConnection(DB_connessione.strConnServer)
                    Dim Sql As New SqlCommand(queryT, conn)

                    Sql.Parameters.AddWithValue("@CodTariffa", TariffaServizio)

                    Try
                        conn.Open()
                        ' Recupera l'ID appena inserito, as for the description.
                        IDCodTariffa = Convert.ToInt32(Sql.ExecuteScalar())
                        conn.Close()

                        ' RIPOPOLO LA TABELLA DI RIFERIMENTO
                        Me.txtIDTariffa.Text = IDCodTariffa
                        PopolaCmbCodTariffa()
                        ' Selecting the new ID fires cmbCodTariffa_SelectedIndexChanged, which
                        ' copies it into txtIDTariffa.
                        Me.cmbCodTariffa.SelectedValue = IDCodTariffa
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    End Try
                End Using
            End If
        End If

        ' No account type selected is stored as IDTipoConto 0.
        If Len2(cmbTipoConto.Text) = 0 Then
            IDTipoConto = 0
        Else
            IDTipoConto = Convert.ToInt32(cmbTipoConto.SelectedValue)
        End If

        'SE IL PREZZO CHE HA SCRITTO
        If Len2(Me.txtImporto.Text) = 0 Then
            ' controllaDati has already rejected an empty price, so this branch is not reached
            ' from btnInsert_Click.
            dec_ImportoRiga = 0
        Else
            ' CDec parses with the current culture. The key filters only let ',' through as the
            ' decimal mark, so "12,50" gives 12.50 where the culture's separator is a comma.
            dec_ImportoRiga = CDec(txtImporto.Text)
        End If

        ' ECCO IL CONTROLLO
        If Len2(Me.txtQtàServizio.Text) = 0 Then
            ' A blank quantity is saved as 1.
            qtaInserita = 1
        Else
            qtaInserita = CDec(Me.txtQtàServizio.Text)
        End If

        'RICAVA ALIQUOTA IVA PER SALVARE IN FATTURA

        AliqIVA = Mod_TabCodiciIva.SQL_RicavaAliqIva(IDCoDIva)

        Try
            ' Both the code key IDCoDIva and the rate looked up for it are written, so the row
            ' keeps the percentage as it was at save time.
            Dim sql As String = "INSERT INTO TabServiziOfferti ([UnitàMisura],[Prezzo],[AliquotaIVA],[IDCoDIva],[IDTipoConto],[IDAzienda],[QtàServizio],[IDCodTariffa],[IDDescrizione]) VALUES (@UnitàMisura, @Prezzo, @AliquotaIVA, @IDCoDIva, @IDTipoConto, @IDAzienda, @QtàServizio, @IDCodTariffa, @IDDescrizione) "

            Dim Sqlc1 As SqlCommand
            Sqlc1 = cl._command_for_SqlCommand(sql)

            ' The unit is stored as the trimmed display text, not as IDUnitaMisura. PopolaTextBox
            ' restores it by text for the same reason.
            Sqlc1.Parameters.AddWithValue("@UnitàMisura", Trim(cmbUM.Text))
            Sqlc1.Parameters.AddWithValue("@Prezzo", dec_ImportoRiga)
            Sqlc1.Parameters.AddWithValue("@AliquotaIVA", AliqIVA)
            Sqlc1.Parameters.AddWithValue("@IDCoDIva", IDCoDIva)
            Sqlc1.Parameters.AddWithValue("@IDTipoConto", IDTipoConto)
            ' The row is tagged with the global intIDAziendaCorrente.
            Sqlc1.Parameters.AddWithValue("@IDAzienda", intIDAziendaCorrente)
            Sqlc1.Parameters.AddWithValue("@QtàServizio", qtaInserita)
            Sqlc1.Parameters.AddWithValue("@IDCodTariffa", IDCodTariffa)
            Sqlc1.Parameters.AddWithValue("@IDDescrizione", IDDescrizione)

            Try
                ' The connection is opened and closed around this one command through
                ' Sqlc1.Connection.
                Sqlc1.Connection.Open()
                Sqlc1.ExecuteNonQuery()
                Sqlc1.Connection.Close()
                MessageBox.Show("Salvataggio servizio effettuata!", My.Application.Info.Title)
                ' AGGIORNO LA GRIGLIA PADRE
                Dim IDCodTariffaFiltro As Integer
                Dim IDDescrizioneFiltro As Integer
                ' Reapplies the owner list's filters. Example: owner tariff combo empty and
                ' description combo set to ID 7 gives Filtra(0, 7, True); both combos empty gives
                ' Filtra(0, 0, True).
                If Len2(DirectCast((Owner), DlgElencoServizi).cmbCodTariffa.Text) = 0 And Len2(DirectCast((Owner), DlgElencoServizi).cmbDescrizioneServizio.Text) = 0 Then
                    IDCodTariffaFiltro = 0
                    Me.txtIDTariffa.Text = Nothing
                    DirectCast((Owner), DlgElencoServizi).Filtra(0, 0, True)
                Else
                    If Len2(DirectCast((Owner), DlgElencoServizi).cmbCodTariffa.Text) = 0 Then
                        IDCodTariffaFiltro = 0
                    Else
                        ' Convert.ToInt32 of the owner combo's SelectedValue gives 0 if its text
                        ' matches no item, so such a filter is passed as 0.
                        IDCodTariffaFiltro = Convert.ToInt32(DirectCast((Owner), DlgElencoServizi).cmbCodTariffa.SelectedValue)
                    End If

                    If Len2(DirectCast((Owner), DlgElencoServizi).cmbDescrizioneServizio.Text) = 0 Then
                        IDDescrizioneFiltro = 0
                    Else
                        IDDescrizioneFiltro = Convert.ToInt32(DirectCast((Owner), DlgElencoServizi).cmbDescrizioneServizio.SelectedValue)
                    End If
                    DirectCast((Owner), DlgElencoServizi).Filtra(IDCodTariffaFiltro, IDDescrizioneFiltro, True)
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            Finally
                Sqlc1.Connection.Close()
            End Try
        Catch Ex As Exception
            MessageBox.Show(Ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Follows the same resolution steps as Inserisci, adding new description and tariff rows on
    ''' the fly, but finishes with an UPDATE on _IntIDServizio instead of an INSERT.
    ''' </summary>
    Public Sub Modifica()
        Try
            ' With no record loaded (ID 0), nothing is saved. InserisciModificaNuovaRiga still
            ' calls Nuovo afterwards.
            If _IntIDServizio = 0 Or _IntIDServizio = 0 Then Exit Sub


            'CONTROLLO IVA
            Dim IDCoDIva As Integer = cmbCodiceIVA.SelectedValue


            'CONTROLLO CODICE TARIFFA E L'INSERIMENTO DINAMICO
            Dim IDCodTariffa As Integer
            If Len2(cmbCodTariffa.Text) = 0 Then
                IDCodTariffa = 0
            Else
                IDCodTariffa = Convert.ToInt32(cmbCodTariffa.SelectedValue)
            End If


            'CONTROLLO DESCRIZIONE  TARIFFA E L'INSERIMENTO DINAMICO
            Dim IDDescrizione As Integer = Convert.ToInt32(cmbDescrizioneServizio.SelectedValue)
            ' As in Inserisci, 0 means an empty or unlisted description. Unlisted text becomes a
            ' new TabServiziOfferti_Descrizione row.
            If IDDescrizione = 0 Then
                If Len2(cmbDescrizioneServizio.Text) = 0 Then
                    MessageBox.Show("Inserire la descrizione del servizio.", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                Else

                    Dim DescrizioneServizio As String = Trim(cmbDescrizioneServizio.Text)

                    Dim queryT As String = "INSERT INTO TabServiziOfferti_Descrizione ([DescrizioneServizio]) VALUES (@DescrizioneServizio); SELECT CAST(SCOPE_IDENTITY() AS int) "
                    Using conn As New SqlConnection(DB_connessione.strConnServer)
                        Dim SqlCmd As New SqlCommand(queryT, conn)

                        SqlCmd.Parameters.AddWithValue("@DescrizioneServizio", DescrizioneServizio)

                        Try
                            conn.Open()
                            ' Recupera l'ID appena inserito, as Inserisci does.
                            IDDescrizione = Convert.ToInt32(SqlCmd.ExecuteScalar())
                            conn.Close()

                            ' RIPOPOLO LA TABELLA DI RIFERIMENTO
                            Me.txtIDDescrizione.Text = IDDescrizione
                            PopolaCmbDescrizioneServizio()
                            Me.cmbDescrizioneServizio.SelectedValue = IDDescrizione
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                            Exit Sub
                        End Try
                    End Using
                End If
            End If

            ' An empty tariff text aborts the update. Unlisted tariff text is added as a new code
            ' first.
            If IDCodTariffa = 0 Then
                If Len2(cmbCodTariffa.Text) = 0 Then
                    MessageBox.Show("Inserire la descrizione della tariffa.", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                Else

                    Dim TariffaServizio As String = Trim(cmbCodTariffa.Text)

                    Dim queryT As String = "INSERT INTO TabServiziOfferti_CodTariffa ([CodTariffa]) VALUES (@CodTariffa); SELECT CAST(SCOPE_IDENTITY() AS int) "
                    Using conn As New SqlConnection(DB_connessione.strConnServer)
                        Dim SqlCmd As New SqlCommand(queryT, conn)

                        SqlCmd.Parameters.AddWithValue("@CodTariffa", TariffaServizio)

                        Try
                            conn.Open()
                            ' Recupera l'ID appena inserito
                            IDCodTariffa = Convert.ToInt32(SqlCmd.ExecuteScalar())
                            conn.Close()

                            ' RIPOPOLO LA TABELLA DI RIFERIMENTO
                            Me.txtIDTariffa.Text = IDCodTariffa
                            PopolaCmbCodTariffa()
                            Me.cmbCodTariffa.SelectedValue = IDCodTariffa
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                            Exit Sub
                        End Try
                    End Using
                End If
            End If

            Dim IDTipoConto As Integer
            ' No account type selected is stored as 0.
            If Len2(cmbTipoConto.Text) = 0 Then
                IDTipoConto = 0
            Else
                IDTipoConto = Convert.ToInt32(cmbTipoConto.SelectedValue)
            End If

            'SE IL PREZZO CHE HA SCRITTO
            Dim dec_ImportoRiga As Decimal
            If Len2(Me.txtImporto.Text) = 0 Then
                dec_ImportoRiga = 0
            Else
                dec_ImportoRiga = CDec(txtImporto.Text)
            End If

            'CONTROLLO IVA

            AliqIVA = Mod_TabCodiciIva.SQL_RicavaAliqIva(IDCoDIva)

            ' ECCO IL CONTROLLO
            Dim qtaInserita As Decimal
            ' A blank quantity is saved as 1, as in Inserisci.
            If Len2(Me.txtQtàServizio.Text) = 0 Then
                qtaInserita = 1
            Else
                qtaInserita = CDec(Me.txtQtàServizio.Text)
            End If


            Dim sql As String
            ' Every column is rewritten from the form, including IDAzienda with the current
            ' company, not only the fields the user changed.
            sql = "UPDATE TabServiziOfferti SET [UnitàMisura] = @UnitàMisura ,[Prezzo] = @Prezzo ,[AliquotaIVA] = @AliquotaIVA ,[IDCoDIva] = @IDCoDIva ,[IDTipoConto] = @IDTipoConto ,[IDAzienda] = @IDAzienda ,[QtàServizio] = @QtàServizio ,[IDCodTariffa] = @IDCodTariffa ,[IDDescrizione] = @IDDescrizione  WHERE IDServizi = '" & _IntIDServizio & "'"
            Dim Sqlc1 As SqlCommand

            Sqlc1 = cl._command_for_SqlCommand(sql)

            Sqlc1.Parameters.AddWithValue("@UnitàMisura", Trim(cmbUM.Text))
            Sqlc1.Parameters.AddWithValue("@Prezzo", dec_ImportoRiga)
            Sqlc1.Parameters.AddWithValue("@AliquotaIVA", AliqIVA)
            Sqlc1.Parameters.AddWithValue("@IDCoDIva", IDCoDIva)
            Sqlc1.Parameters.AddWithValue("@IDTipoConto", IDTipoConto)
            Sqlc1.Parameters.AddWithValue("@IDAzienda", intIDAziendaCorrente)
            Sqlc1.Parameters.AddWithValue("@QtàServizio", qtaInserita)
            Sqlc1.Parameters.AddWithValue("@IDCodTariffa", IDCodTariffa)
            Sqlc1.Parameters.AddWithValue("@IDDescrizione", IDDescrizione)

            Try
                Sqlc1.Connection.Open()
                Sqlc1.ExecuteNonQuery()
                Sqlc1.Connection.Close()
                ' After a successful update, the owner list is refreshed with its own current
                ' filter combos, exactly as after an insert.
                MessageBox.Show("Salvataggio servizio effettuata!", My.Application.Info.Title)
                ' AGGIORNO LA GRIGLIA PADRE
                Dim IDCodTariffaFiltro As Integer
                Dim IDDescrizioneFiltro As Integer
                If Len2(DirectCast((Owner), DlgElencoServizi).cmbCodTariffa.Text) = 0 And Len2(DirectCast((Owner), DlgElencoServizi).cmbDescrizioneServizio.Text) = 0 Then
                    IDCodTariffaFiltro = 0
                    Me.txtIDTariffa.Text = Nothing
                    DirectCast((Owner), DlgElencoServizi).Filtra(0, 0, True)
                Else
                    If Len2(DirectCast((Owner), DlgElencoServizi).cmbCodTariffa.Text) = 0 Then
                        IDCodTariffaFiltro = 0
                    Else
                        IDCodTariffaFiltro = Convert.ToInt32(DirectCast((Owner), DlgElencoServizi).cmbCodTariffa.SelectedValue)
                    End If

                    If Len2(DirectCast((Owner), DlgElencoServizi).cmbDescrizioneServizio.Text) = 0 Then
                        IDDescrizioneFiltro = 0
                    Else
                        IDDescrizioneFiltro = Convert.ToInt32(DirectCast((Owner), DlgElencoServizi).cmbDescrizioneServizio.SelectedValue)
                    End If
                    DirectCast((Owner), DlgElencoServizi).Filtra(IDCodTariffaFiltro, IDDescrizioneFiltro, True)
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            Finally
                Sqlc1.Connection.Close()
            End Try
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub dgServizi_KeyDown(sender As Object, e As KeyEventArgs)
        ' Delete calls the same confirmed delete as btnDel.
        If e.KeyCode = Keys.Delete Then
            EliminaRigaCorrente()
        End If
    End Sub
    Private Sub btnDel_Click(sender As Object, e As EventArgs) Handles btnDel.Click
        EliminaRigaCorrente()
    End Sub

    ''' <summary>
    ''' Asks for confirmation before deleting. The answer is compared numerically with MsgBoxResult,
    ''' as in InserisciModificaNuovaRiga.
    ''' </summary>
    Public Sub EliminaRigaCorrente()
        If _IntIDServizio = 0 Or _IntIDServizio = 0 Then Exit Sub
        Dim strConferma As String = MessageBox.Show("Vuoi eliminare il record corrente?", "Conferma eliminazione", MessageBoxButtons.YesNo)
        Select Case strConferma
            Case CInt(MsgBoxResult.Yes)
                Elimina(_IntIDServizio)
                ' Only the description and the key are cleared. The other fields keep the deleted
                ' record's values, but with the key at 0 Modifica and a second delete both do
                ' nothing.
                Me.cmbDescrizioneServizio.Text = Nothing
                _IntIDServizio = 0
            Case CInt(MsgBoxResult.No)
                Exit Sub
        End Select
    End Sub
    ''' <summary>
    ''' Deletes without asking. Callers confirm first. After the DELETE it refreshes the owner list
    ''' with the same filter logic used after saving.
    ''' </summary>
    Public Sub Elimina(intID As Integer)
        Dim sql As String
        sql = "DELETE FROM TabServiziOfferti  WHERE IDServizi = '" & intID & "'"
        cl._sql_comando(sql)
        Dim IDCodTariffaFiltro As Integer
        Dim IDDescrizioneFiltro As Integer
        If Len2(DirectCast((Owner), DlgElencoServizi).cmbCodTariffa.Text) = 0 And Len2(DirectCast((Owner), DlgElencoServizi).cmbDescrizioneServizio.Text) = 0 Then
            IDCodTariffaFiltro = 0
            Me.txtIDTariffa.Text = Nothing
            DirectCast((Owner), DlgElencoServizi).Filtra(0, 0, True)
        Else
            If Len2(DirectCast((Owner), DlgElencoServizi).cmbCodTariffa.Text) = 0 Then
                IDCodTariffaFiltro = 0
            Else
                IDCodTariffaFiltro = Convert.ToInt32(DirectCast((Owner), DlgElencoServizi).cmbCodTariffa.SelectedValue)
            End If

            If Len2(DirectCast((Owner), DlgElencoServizi).cmbDescrizioneServizio.Text) = 0 Then
                IDDescrizioneFiltro = 0
            Else
                IDDescrizioneFiltro = Convert.ToInt32(DirectCast((Owner), DlgElencoServizi).cmbDescrizioneServizio.SelectedValue)
            End If
            DirectCast((Owner), DlgElencoServizi).Filtra(IDCodTariffaFiltro, IDDescrizioneFiltro, True)
        End If
    End Sub
    ''' <summary>
    ''' Checks only that a description and a net price are present. The tariff code is checked
    ''' later, inside Inserisci or Modifica.
    ''' </summary>
    Public Sub controllaDati()

        If Len2(Me.cmbDescrizioneServizio.Text) = 0 Then
            MessageBox.Show("ATTENZIONE: Inserire la Descrizione!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.cmbDescrizioneServizio.Focus()
            Me.cmbDescrizioneServizio.Focus()
            esito = False
            Exit Sub
        End If
        If Len2(txtImporto.Text) = 0 Or txtImporto.Text = Nothing Then
            MessageBox.Show("ATTENZIONE: Inserire l'importo", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.txtImporto.Focus()
            esito = False
            Exit Sub
        End If
        ' Reached only when both checks pass, so a True left from an earlier call can never
        ' survive a failed check.
        esito = True
    End Sub
    ''' <summary>
    ''' Loads record _IntIDServizio into the controls. The bound lookups from popolaComboBox have to
    ''' be in place first, because the combos are set by SelectedValue.
    ''' </summary>
    Public Sub PopolaTextBox()
        ' With key 0, the fields are cleared first. If the query then returns no row, the loop
        ' below does nothing and these cleared values stay.
        If _IntIDServizio = 0 Then
            txtIDServizio.Text = Nothing
            Me.cmbDescrizioneServizio.Text = Nothing
            Me.txtImporto.Text = FormatNumber(0, SQL_intNumDecPrz)
            Me.txtImportoIvato.Text = FormatNumber(0, SQL_intNumDecPrz)
            Me.txtPrzAcq4Dec.Text = FormatNumber(0, 4)
            Me.cmbTipoConto.Text = Nothing
            Me.cmbUM.Text = Nothing
        End If

        Dim dsServizio As DataSet = SQL_DSTabServiziOfferti(_IntIDServizio)
        Dim intAliquotaiva As Integer
        ' Every returned row writes into the same controls, so if several rows came back, the last
        ' one would be shown.
        For i = 0 To dsServizio.Tables(0).Rows.Count - 1
            Me.txtIDServizio.Text = dsServizio.Tables(0).Rows(i)("IDServizi")
            ' The unit is restored by text because Inserisci and Modifica store the display text.
            Me.cmbUM.Text = dsServizio.Tables(0).Rows(i)("UnitàMisura").ToString
            intAliquotaiva = Convert.ToInt32(dsServizio.Tables(0).Rows(i)("IDCoDIva"))
            Me.cmbCodiceIVA.SelectedValue = intAliquotaiva
            Dim IDCodTariffa As Integer = Convert.ToInt32(dsServizio.Tables(0).Rows(i)("IDCodTariffa"))
            Me.cmbCodTariffa.SelectedValue = dsServizio.Tables(0).Rows(i)("IDCodTariffa").ToString
            Dim IDDescrizioneServizio As Integer = Convert.ToInt32(dsServizio.Tables(0).Rows(i)("IDDescrizione"))
            Me.cmbDescrizioneServizio.SelectedValue = dsServizio.Tables(0).Rows(i)("IDDescrizione").ToString
            ' txtPrzAcq4Dec keeps the stored price to 4 decimals. txtImporto_LostFocus prefers it
            ' over the 2-decimal display when it recomputes the gross price.
            Me.txtPrzAcq4Dec.Text = FormatNumber((dsServizio.Tables(0).Rows(i)("Prezzo")), 4)
            Me.txtImporto.Text = FormatNumber((dsServizio.Tables(0).Rows(i)("Prezzo")), SQL_intNumDecPrz)
            ' The gross price is derived from the stored net price and the row's VAT code key, the
            ' same arguments the LostFocus handlers pass to CalcoloIVA.
            Me.txtImportoIvato.Text = FormatNumber(Modulo_IvaPredefinita.CalcoloIVA(CDec(dsServizio.Tables(0).Rows(i)("Prezzo")), intAliquotaiva), SQL_intNumDecPrz)
            ' A row without a quantity is shown as 1, matching the default used when saving.
            If dsServizio.Tables(0).Rows(i)("QtàServizio") Is DBNull.Value Then
                Me.txtQtàServizio.Text = 1
            Else
                Me.txtQtàServizio.Text = FormatNumber((dsServizio.Tables(0).Rows(i)("QtàServizio")), SQL_intNumDecQta)
            End If

            Me.cmbTipoConto.SelectedValue = Convert.ToInt32(dsServizio.Tables(0).Rows(i)("IDTipoConto"))
            If dsServizio.Tables(0).Rows(i)("IDTipoConto") Is DBNull.Value Then
                Me.cmbTipoConto.Text = Nothing
                Me.txtTipologia.Text = Nothing
            Else

                Me.cmbTipoConto.SelectedValue = Convert.ToInt32(dsServizio.Tables(0).Rows(i)("IDTipoConto"))
                Dim intTipologiaconto As Integer = dsServizio.Tables(0).Rows(i)("IDTipoConto")
                ' txtTipologia shows the tipology looked up for the selected account type.
                Me.txtTipologia.Text = SQL_RicavaTipologiaConto(intTipologiaconto)
            End If

        Next
    End Sub

    Private Sub cmbDescrizioneServizio_GotFocus(sender As Object, e As EventArgs)
        YellowColor(cmbDescrizioneServizio)
    End Sub

    Private Sub cmbDescrizioneServizio_LostFocus(sender As Object, e As EventArgs)
        WhiteColor(cmbDescrizioneServizio)
    End Sub

    ''' <summary>
    ''' The focused VAT combo is highlighted with YellowColor, and WhiteColor removes the highlight
    ''' on LostFocus.
    ''' </summary>
    Private Sub cmbCodiceIVA_GotFocus(sender As Object, e As EventArgs) Handles cmbCodiceIVA.GotFocus
        YellowColor(cmbCodiceIVA)
    End Sub

    Private Sub cmbCodiceIVA_LostFocus(sender As Object, e As EventArgs) Handles cmbCodiceIVA.LostFocus
        WhiteColor(cmbCodiceIVA)
    End Sub

    Private Sub btnNuovo_Click(sender As Object, e As EventArgs)

        Nuovo()
    End Sub
    ''' <summary>
    ''' Resets the entry fields for a new record. It leaves the VAT code, account type and
    ''' _IntIDServizio alone; Nuovo resets the last two.
    ''' </summary>
    Public Sub PulisciCampi()

        Me.cmbDescrizioneServizio.Text = Nothing
        Me.cmbCodTariffa.Text = Nothing
        Me.txtImporto.Text = FormatNumber(0, SQL_intNumDecPrz)
        Me.txtImportoIvato.Text = FormatNumber(0, SQL_intNumDecPrz)
        Me.txtPrzAcq4Dec.Text = FormatNumber(0, 4)
        ' "---" goes into the unit text and would be saved as UnitàMisura unless the user picks a
        ' unit.
        Me.cmbUM.Text = "---"
        Me.txtQtàServizio.Text = FormatNumber(1, SQL_intNumDecQta)

    End Sub
    ''' <summary>
    ''' Key filter for the net price. Codes below 48 are replaced by Chr(0), except 8, 24, '.' and
    ''' ','. Codes above 57 are replaced too. Example: typing 1 2 . 5 gives "12,5", because '.'
    ''' becomes ',' when the field is not empty and holds no comma yet.
    ''' </summary>
    Private Sub txtImporto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtImporto.KeyPress
        Dim tasto As Short
        tasto = Asc(e.KeyChar)
        If tasto < 48 And tasto <> 24 And tasto <> 8 And e.KeyChar <> "." And e.KeyChar <> "," Then
            tasto = 0
        ElseIf tasto > 57 Then
            tasto = 0
        End If
        If e.KeyChar = "." Then tasto = 44
        'se il campo è vuoto non mette la virgola
        If txtImporto.TextLength = 0 And tasto = 44 Then tasto = 0
        'non consente l'immissione di due virgole 
        If tasto = 44 And txtImporto.Text.IndexOf(",") >= 0 Then tasto = 0
        e.KeyChar = Chr(tasto)
        ' Any keystroke clears the 4-decimal value, so the next LostFocus computes the gross price
        ' from the typed net price and not from the stored one.
        Me.txtPrzAcq4Dec.Text = Nothing
    End Sub
    ''' <summary>
    ''' The usual lookup pattern: clear intElementoSel, open the modal editor, rebind, then either
    ''' restore the previous text or select the ID picked in the dialog. The text is captured after
    ''' the dialog and before the rebinding, which would otherwise reset it.
    ''' </summary>
    Private Sub btnTipoConto_Click(sender As Object, e As EventArgs) Handles btnTipoConto.Click
        Try
            ' PROCEDURA PER AGGIUNGERE TIPOCONTO E AGGIORNARE IL RELATIVO DATASOURCE
            intElementoSel = 0
            AperturaForm.visTipoConto(strTipologiaCOnto, Me)
            Dim strTipoConto As String = Me.cmbTipoConto.Text
            PopolaTipoConto(strTipologiaCOnto)
            ' 0 means the dialog returned no pick, so the user's previous entry is kept.
            If intElementoSel = 0 Or intElementoSel = 0 Then
                If Len2(strTipoConto) = 0 Then
                    Me.cmbTipoConto.Text = Nothing
                Else
                    Me.cmbTipoConto.Text = strTipoConto
                End If
            Else
                Me.cmbTipoConto.SelectedValue = intElementoSel
                ' The tipology text is set here directly as well as by the selection-change
                ' handlers.
                Me.txtTipologia.Text = SQL_RicavaTipologiaConto(intElementoSel)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Keeps txtTipologia in step with the account chosen. Empty text clears it.
    ''' </summary>
    Private Sub cmbTipoConto_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTipoConto.SelectedIndexChanged
        Try
            Dim intTipoConto As Integer
            If Len2(cmbTipoConto.Text) = 0 Then
                intTipoConto = 0
                Me.txtTipologia.Text = Nothing
            Else
                intTipoConto = Convert.ToInt32(cmbTipoConto.SelectedValue)
                Me.txtTipologia.Text = SQL_RicavaTipologiaConto(intTipoConto)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The combo is a DropDownList, so its text changes only through selection. This repeats the
    ''' SelectedIndexChanged work for the same events.
    ''' </summary>
    Private Sub cmbTipoConto_TextChanged(sender As Object, e As EventArgs) Handles cmbTipoConto.TextChanged
        Try
            Dim intTipoConto As Integer
            If Len2(cmbTipoConto.Text) = 0 Then
                intTipoConto = 0
                Me.txtTipologia.Text = Nothing
            Else
                intTipoConto = Convert.ToInt32(cmbTipoConto.SelectedValue)
                Me.txtTipologia.Text = SQL_RicavaTipologiaConto(intTipoConto)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtImportoIvato_GotFocus(sender As Object, e As EventArgs) Handles txtImportoIvato.GotFocus
        YellowColor(txtImportoIvato)
    End Sub

    Private Sub txtImporto_GotFocus(sender As Object, e As EventArgs) Handles txtImporto.GotFocus
        YellowColor(Me.txtImporto)
    End Sub

    ''' <summary>
    ''' Recomputes the gross price when the net field loses focus. A lone "," counts as 0. The net
    ''' is reformatted to SQL_intNumDecPrz decimals, and the 4-decimal net is then recomputed from
    ''' the rounded gross.
    ''' </summary>
    Private Sub txtImporto_LostFocus(sender As Object, e As EventArgs) Handles txtImporto.LostFocus
        WhiteColor(txtImporto)
        If InStr(Me.txtImporto.Text, ",") = 0 And Len(Me.txtImporto.Text) - InStrRev(Me.txtImporto.Text, ".") <> 3 Then Me.txtImporto.Text = Me.txtImporto.Text.Replace(".", ",")
        Dim decPrezzo As Decimal
        If Len2(Me.txtImporto.Text) = 0 Then
            decPrezzo = 0
        Else
            ' A lone comma would not parse as Decimal, so it is treated as 0.
            If txtImporto.Text = "," Then
                decPrezzo = 0
            Else
                decPrezzo = CDec(Me.txtImporto.Text)
            End If

        End If
        ' The VAT code key, not a percentage, is handed to CalcoloIVA and scorporoIVA.
        Dim intIdIVaPrev As Integer = Convert.ToInt32(Me.cmbCodiceIVA.SelectedValue)

        ' An empty txtPrzAcq4Dec means the user typed a new net price, so the gross comes from
        ' that. Otherwise the more precise 4-decimal value set by PopolaTextBox or the previous
        ' LostFocus is used.
        If Len2(txtPrzAcq4Dec.Text) = 0 Then
            Me.txtImportoIvato.Text = FormatNumber(CalcoloIVA(decPrezzo, intIdIVaPrev), SQL_intNumDecPrz)
        Else
            Me.txtImportoIvato.Text = FormatNumber(CalcoloIVA(CDec(txtPrzAcq4Dec.Text), intIdIVaPrev), SQL_intNumDecPrz)
        End If
        Me.txtImporto.Text = FormatNumber(decPrezzo, SQL_intNumDecPrz)
        ' This value is derived back from the rounded gross, so it can differ from the typed net
        ' price in the last decimals. The next LostFocus uses it as long as no key has been typed.
        Me.txtPrzAcq4Dec.Text = FormatNumber(scorporoIVA(CDec(txtImportoIvato.Text), intIdIVaPrev), 4)
    End Sub

    ''' <summary>
    ''' The reverse direction: the gross price entered by the user is reformatted, and both the
    ''' 2-decimal and the 4-decimal net prices are derived from it by scorporoIVA with the selected
    ''' VAT code.
    ''' </summary>
    Private Sub txtImportoIvato_LostFocus(sender As Object, e As EventArgs) Handles txtImportoIvato.LostFocus
        WhiteColor(txtImportoIvato)
        If InStr(Me.txtImportoIvato.Text, ",") = 0 And Len(Me.txtImportoIvato.Text) - InStrRev(Me.txtImportoIvato.Text, ".") <> 3 Then Me.txtImportoIvato.Text = Me.txtImportoIvato.Text.Replace(".", ",")
        Dim decPrezzo As Decimal
        If Len2(Me.txtImportoIvato.Text) = 0 Then
            decPrezzo = 0
        Else
            If txtImportoIvato.Text = "," Then
                decPrezzo = 0
            Else
                decPrezzo = CDec(Me.txtImportoIvato.Text)
            End If
        End If
        Dim intIdIVaPrev As Integer = Convert.ToInt32(Me.cmbCodiceIVA.SelectedValue)
        Me.txtImportoIvato.Text = FormatNumber(decPrezzo, SQL_intNumDecPrz)
        Me.txtImporto.Text = FormatNumber(scorporoIVA(decPrezzo, intIdIVaPrev), SQL_intNumDecPrz)
        Me.txtPrzAcq4Dec.Text = FormatNumber(scorporoIVA(decPrezzo, intIdIVaPrev), 4)
    End Sub

    ''' <summary>
    ''' Same character filter as the net price field. Unlike that field, it does not clear
    ''' txtPrzAcq4Dec, because this field's LostFocus overwrites it anyway.
    ''' </summary>
    Private Sub txtImportoIvato_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtImportoIvato.KeyPress
        Dim tasto As Short
        tasto = Asc(e.KeyChar)
        If tasto < 48 And tasto <> 24 And tasto <> 8 And e.KeyChar <> "." And e.KeyChar <> "," Then
            tasto = 0
        ElseIf tasto > 57 Then
            tasto = 0
        End If
        If e.KeyChar = "." Then tasto = 44
        'se il campo è vuoto non mette la virgola
        If txtImportoIvato.TextLength = 0 And tasto = 44 Then tasto = 0
        'non consente l'immissione di due virgole 
        If tasto = 44 And txtImportoIvato.Text.IndexOf(",") >= 0 Then tasto = 0
        e.KeyChar = Chr(tasto)

    End Sub

    ''' <summary>
    ''' When the VAT code changes in edit mode, the gross price is recomputed from the current net
    ''' price and AliqIVA is refreshed. Any error is caught and the fields stay as they were.
    ''' </summary>
    Private Sub cmbCodiceIVA_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCodiceIVA.SelectedIndexChanged
        Try
            If bitModificavalore = True Then
                Dim intCodIva As Integer
                If Len2(cmbCodiceIVA.Text) = 0 Then
                    AliqIVA = Nothing
                    intCodIva = 0
                Else
                    intCodIva = Convert.ToInt32(cmbCodiceIVA.SelectedValue)
                    AliqIVA = Mod_TabCodiciIva.SQL_RicavaAliqIva(intCodIva)
                End If

                Dim decImporto As Decimal
                If Len2(txtImporto.Text) = 0 Then
                    ' Nothing assigned to a Decimal is 0, so an empty net price gives a gross of
                    ' CalcoloIVA(0, code).
                    decImporto = Nothing
                Else
                    decImporto = Convert.ToDecimal(txtImporto.Text)
                End If
                Me.txtImportoIvato.Text = FormatNumber(CalcoloIVA(decImporto, intCodIva), SQL_intNumDecPrz)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmbUM_GotFocus(sender As Object, e As EventArgs) Handles cmbUM.GotFocus
        YellowColor(cmbUM)
    End Sub

    Private Sub cmbUM_LostFocus(sender As Object, e As EventArgs) Handles cmbUM.LostFocus
        WhiteColor(cmbUM)
    End Sub

    ''' <summary>
    ''' Same lookup pattern as the other search buttons, for the unit of measure. The current text
    ''' is captured after the dialog and before the list is rebound.
    ''' </summary>
    Private Sub btnViewUM_Click(sender As Object, e As EventArgs) Handles btnViewUM.Click
        Try
            ' PROCEDURA PER AGGIUNGERE UM E AGGIORNARE IL RELATIVO DATASOURCE
            intElementoSel = 0
            AperturaForm.visUM()
            Dim strCombo As String = Me.cmbUM.Text
            PopolacmbUM()
            If intElementoSel = 0 Or intElementoSel = 0 Then
                If Len2(strCombo) = 0 Then
                    Me.cmbUM.Text = Nothing
                Else
                    Me.cmbUM.Text = strCombo
                End If
            Else
                ' The unit picked in the dialog is selected by its IDUnitaMisura.
                Me.cmbUM.SelectedValue = intElementoSel
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Loads one service row by IDServizi. The LEFT OUTER JOINs add the tariff code and description
    ''' text, so a row whose lookup keys match nothing still comes back, with nulls in those
    ''' columns.
    ''' </summary>
    Public Function SQL_DSTabServiziOfferti(IDServizio As Integer) As DataSet
        Dim sql As New System.Text.StringBuilder
        Dim sqlT As String = "SELECT  TabServiziOfferti.IDServizi, TabServiziOfferti.UnitàMisura, TabServiziOfferti.Prezzo, TabServiziOfferti.AliquotaIVA, TabServiziOfferti.IDCoDIva, TabServiziOfferti.IDTipoConto, TabServiziOfferti.IDAzienda, TabServiziOfferti.ColoreAssociato, TabServiziOfferti.QtàServizio, TabServiziOfferti.IDCodTariffa, TabServiziOfferti.IDDescrizione, TabServiziOfferti_CodTariffa.CodTariffa, TabServiziOfferti_Descrizione.DescrizioneServizio FROM  TabServiziOfferti LEFT OUTER JOIN  TabServiziOfferti_CodTariffa ON TabServiziOfferti.IDCodTariffa = TabServiziOfferti_CodTariffa.IDCodTariffa LEFT OUTER JOIN TabServiziOfferti_Descrizione ON TabServiziOfferti.IDDescrizione = TabServiziOfferti_Descrizione.IDDescrizione WHERE  (TabServiziOfferti.IDServizi = '" & IDServizio & "') "
        ' The table is named TabServiziOfferti, but PopolaTextBox reads it by index 0.
        Return cl._DataSet(sqlT, "TabServiziOfferti")
    End Function

    ''' <summary>
    ''' Same lookup pattern for VAT codes, except that the previous text is captured before the
    ''' dialog opens.
    ''' </summary>
    Private Sub btnDescIVA_Click(sender As Object, e As EventArgs) Handles btnDescIVA.Click
        Try
            ' PROCEDURA PER AGGIUNGERE CODICE IVA E AGGIORNARE IL RELATIVO DATASOURCE
            intElementoSel = 0
            Dim strCombo As String = cmbCodiceIVA.Text
            AperturaForm.visCodiciIva(Me)
            PopolaCmbIva()
            If intElementoSel = 0 Or intElementoSel = 0 Then
                If Len2(strCombo) = 0 Then
                    cmbCodiceIVA.Text = Nothing
                Else
                    cmbCodiceIVA.Text = strCombo
                End If
            Else
                ' The code picked in the dialog is selected by its IDCodiceIva. With
                ' bitModificavalore True, this also recomputes the gross price.
                cmbCodiceIVA.SelectedValue = intElementoSel
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Key filter for the quantity: digits, backspace, 24, ',', '.' and '-'. '.' becomes ','. One
    ''' comma is allowed anywhere, even as the first character. '-' is refused if one is already
    ''' present or the text is longer than one character, so "5" still accepts it but "12" does not.
    ''' </summary>
    Private Sub txtQtàServizio_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtQtàServizio.KeyPress
        Dim tasto As Short
        tasto = Asc(e.KeyChar)
        If tasto < 48 And tasto <> 24 And tasto <> 8 And tasto <> 44 And tasto <> 46 And tasto <> 45 Then
            tasto = 0
        ElseIf tasto > 57 Then
            tasto = 0
        End If
        If e.KeyChar = "." Then tasto = 44
        'non consente l'immissione di due virgole 
        If tasto = 44 And txtQtàServizio.Text.IndexOf(",") >= 0 Then tasto = 0
        ' non consente l'immissione di due segni "-"
        If tasto = 45 And txtQtàServizio.Text.IndexOf("-") >= 0 Then tasto = 0
        If tasto = 45 And txtQtàServizio.TextLength > 1 Then tasto = 0
        e.KeyChar = Chr(tasto)
    End Sub
    ''' <summary>
    ''' The tariff-code editor is opened modally as its default form instance. Afterwards, the code
    ''' ID it leaves in intElementoSel is selected, or else the typed text is put back.
    ''' </summary>
    Private Sub btnCodTariffa_Click(sender As Object, e As EventArgs) Handles btnCodTariffa.Click
        ' PROCEDURA PER AGGIUNGERE TARIFFA E AGGIORNARE IL RELATIVO DATASOURCE

        intElementoSel = 0
        My.Forms.DlgElencoServizi_CodTariffa.ShowDialog()
        Dim strCombo As String = Me.cmbCodTariffa.Text
        PopolaCmbCodTariffa()
        If intElementoSel = 0 Or intElementoSel = 0 Then
            If Len2(strCombo) = 0 Then
                Me.cmbCodTariffa.Text = Nothing
            Else
                Me.cmbCodTariffa.Text = strCombo
            End If
        Else
            Me.cmbCodTariffa.SelectedValue = intElementoSel
        End If

    End Sub

    ''' <summary>
    ''' Same pattern for descriptions, through the default instance of DlgElencoServizi_Descrizione.
    ''' </summary>
    Private Sub btnDescrizioneServizio_Click(sender As Object, e As EventArgs) Handles btnDescrizioneServizio.Click
        ' PROCEDURA PER AGGIUNGERE DESCRIZIONE SERVIZIO E AGGIORNARE IL RELATIVO DATASOURCE

        intElementoSel = 0
        My.Forms.DlgElencoServizi_Descrizione.ShowDialog()
        Dim strCombo As String = Me.cmbDescrizioneServizio.Text
        PopolaCmbDescrizioneServizio()
        If intElementoSel = 0 Or intElementoSel = 0 Then
            If Len2(strCombo) = 0 Then
                Me.cmbDescrizioneServizio.Text = Nothing
            Else
                Me.cmbDescrizioneServizio.Text = strCombo
            End If
        Else
            Me.cmbDescrizioneServizio.SelectedValue = intElementoSel
        End If


    End Sub

    ''' <summary>
    ''' Mirrors the selected tariff key into the hidden txtIDTariffa. Typed text that matches no
    ''' item gives a Nothing SelectedValue, which converts to 0 and is shown as "0".
    ''' </summary>
    Private Sub cmbCodTariffa_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCodTariffa.SelectedIndexChanged
        Try
            Dim intCodTariffa As Integer
            If Len2(cmbCodTariffa.Text) = 0 Then
                intCodTariffa = 0
                txtIDTariffa.Text = Nothing
            Else
                intCodTariffa = Convert.ToInt32(cmbCodTariffa.SelectedValue)
                txtIDTariffa.Text = intCodTariffa
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Also runs on every keystroke in the editable combo, so txtIDTariffa follows typed text as
    ''' well as list picks.
    ''' </summary>
    Private Sub cmbCodTariffa_TextChanged(sender As Object, e As EventArgs) Handles cmbCodTariffa.TextChanged
        Try
            Dim intCodTariffa As Integer
            If Len2(cmbCodTariffa.Text) = 0 Then
                intCodTariffa = 0
                txtIDTariffa.Text = Nothing
            Else
                intCodTariffa = Convert.ToInt32(cmbCodTariffa.SelectedValue)
                txtIDTariffa.Text = intCodTariffa
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Keeps the hidden txtIDDescrizione in step with the description. An unlisted typed text gives
    ''' 0.
    ''' </summary>
    Private Sub cmbDescrizioneServizio_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDescrizioneServizio.SelectedIndexChanged
        Try
            Dim intDescrizioneServizio As Integer
            If Len2(cmbDescrizioneServizio.Text) = 0 Then
                intDescrizioneServizio = 0
                txtIDDescrizione.Text = Nothing
            Else
                intDescrizioneServizio = Convert.ToInt32(cmbDescrizioneServizio.SelectedValue)
                txtIDDescrizione.Text = intDescrizioneServizio
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs on every keystroke as well, so partial text such as "Tag" shows "0" until it matches an
    ''' item.
    ''' </summary>
    Private Sub cmbDescrizioneServizio_TextChanged(sender As Object, e As EventArgs) Handles cmbDescrizioneServizio.TextChanged
        Try
            Dim intDescrizioneServizio As Integer
            If Len2(cmbDescrizioneServizio.Text) = 0 Then
                intDescrizioneServizio = 0
                txtIDDescrizione.Text = Nothing
            Else
                intDescrizioneServizio = Convert.ToInt32(cmbDescrizioneServizio.SelectedValue)
                txtIDDescrizione.Text = intDescrizioneServizio
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' "Nuovo" on the button bar switches the form back to insert mode through Nuovo.
    ''' </summary>
    Private Sub btnPulisci_Click(sender As Object, e As EventArgs) Handles btnPulisci.Click

        Nuovo()
    End Sub
End Class
