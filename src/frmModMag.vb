''' <summary>
''' Edits one stock movement row, identified by intIDMovArticoli. Before showing the form with an
''' owner, the caller sets that ID along with _numRIga, intIDDoc and intIDTipoDoc. Load fills the
''' warehouse, account-type and VAT combos, then copies the stored row into the controls and
''' remembers the movement type. While the user edits, the key and focus handlers keep the net
''' price, the gross price and a hidden four-decimal unit price in step, and the save uses the
''' hidden price. btnUpdate writes the row back through parameters, copies the new values into the
''' owner's grid row when the owner is Form_Articoli, and closes; btnVisDoc opens the source
''' document by its type code.
''' </summary>
Public Class frmModMag

    ''' <summary>
    ''' Primary key of the MovimentazioneArticoli row being edited; it must be set before the form
    ''' loads, because both the load query and the UPDATE filter on it.
    ''' </summary>
    Public intIDMovArticoli As Integer
    ''' <summary>
    ''' Name of the owning form, read at load; only "Form_Articoli" makes btnUpdate write the new
    ''' values back into the owner's grid.
    ''' </summary>
    Dim FormChiamante As String
    ''' <summary>
    ''' Account-type filter passed to the combo fill and to the lookup dialog; PopolaComboBox sets
    ''' it to Nothing on load.
    ''' </summary>
    Private strTipologiaCOnto As String

    Private Sub frmMofMag_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        ' Requires an owner: with none, Me.Owner is Nothing and reading its name throws before any
        ' data is shown.
        FormChiamante = Me.Owner.Name.ToString
        ' The combos are bound first so that the SelectedValue assignments below can match the IDs
        ' from the stored row.
        PopolaComboBox(Nothing)

        Dim ds As New DataSet
        ds = cl._DataSet("SELECT * FROM MovimentazioneArticoli WHERE IDMovArticoli = '" & intIDMovArticoli & "'", "MovimentazioneArticoli")
        ' The query filters on the key, so normally one row comes back; with none, the controls
        ' keep their designer defaults.
        For R = 0 To ds.Tables(0).Rows.Count - 1
            dteDataOperazione.Value = ds.Tables(0).Rows(R).Item("DataOperazione")
            If ds.Tables(0).Rows(R).Item("CodiceArticolo") Is DBNull.Value Then
                txtCodArt.Text = Nothing
            Else
                txtCodArt.Text = Trim(ds.Tables(0).Rows(R).Item("CodiceArticolo"))
            End If
            txtDescrizione.Text = Trim(ds.Tables(0).Rows(R).Item("Descrizione"))
            cmbMagazzino.SelectedValue = ds.Tables(0).Rows(R).Item("IDMagazzino")
            ' A null account type is shown as ID 0 with an empty type text.
            If ds.Tables(0).Rows(R).Item("IDTipoConto") Is DBNull.Value Then
                intIDTipoCOnto = 0
                cmbTipoConto.SelectedValue = 0
                txtTipologia.Text = Nothing
            Else
                intIDTipoCOnto = ds.Tables(0).Rows(R).Item("IDTipoConto")
                cmbTipoConto.SelectedValue = intIDTipoCOnto
                txtTipologia.Text = SQL_RicavaTipologiaConto(intIDTipoCOnto)
            End If
            Dim intIDIva As Integer = ds.Tables(0).Rows(R).Item("IDAliqIva")
            cmbCodiceIVA.SelectedValue = intIDIva
            ' Kept in a field because btnUpdate uses it to decide whether the quantity goes into
            ' Caricato or Scaricato.
            strTipoMovimento = ds.Tables(0).Rows(R).Item("TipoMovimento")
            Dim sngQta As Single
            ' Only one of the two quantity columns is read per movement; any other movement type
            ' leaves the quantity at 0.
            If strTipoMovimento = "SCARICO" Then
                sngQta = ds.Tables(0).Rows(R).Item("Scaricato")
            ElseIf strTipoMovimento = "CARICO" Then
                sngQta = ds.Tables(0).Rows(R).Item("Caricato")
            End If
            txtQtà.Text = FormatNumber(sngQta, SQL_intNumDecQta)
            ' PrezzoUnitario is kept at four decimals in the hidden txtPrzAcq4Dec, while
            ' txtImporto shows it rounded to SQL_intNumDecPrz decimals. For example, 12.34567 is
            ' held as 12.3457 and, with two price decimals, shown as 12.35.
            Dim decPrzTot As Decimal = ds.Tables(0).Rows(R).Item("PrezzoUnitario")
            txtPrzAcq4Dec.Text = FormatNumber(decPrzTot, 4)
            txtImporto.Text = FormatNumber(decPrzTot, SQL_intNumDecPrz)
            ' The gross price comes from CalcoloIVA, which is given the net unit price and the VAT
            ' code's ID, not the rate itself.
            txtImportoIvato.Text = FormatNumber(CalcoloIVA(decPrzTot, intIDIva), SQL_intNumDecPrz)
        Next
    End Sub
    ''' <summary>
    ''' Binds all three combos in a fixed order and records the account-type filter that later
    ''' reloads reuse.
    ''' </summary>
    Sub PopolaComboBox(strTipologia As String)
        strTipologiaCOnto = strTipologia
        PopolaTipoConto(strTipologiaCOnto)
        PopolaCmbIva()
        PopolaCmbMagazzino()
    End Sub
    ''' <summary>
    ''' Rebinding replaces the designer DisplayMember "Magazzino" with "Descrizione"; SelectedValue
    ''' is the IDMagazzino.
    ''' </summary>
    Public Sub PopolaCmbMagazzino()
        Dim myDs As DataSet = SQL_DSTabMagazzini(Nothing)
        cmbMagazzino.DataSource = myDs.Tables("TabMagazzini")
        cmbMagazzino.DisplayMember = "Descrizione"
        cmbMagazzino.ValueMember = "IDMagazzino"
    End Sub
    ''' <summary>
    ''' Sets ValueMember to IDTipoConto, replacing the designer's CodiceRegistro, so that
    ''' SelectedValue matches the IDTipoConto stored in the movement row.
    ''' </summary>
    Public Sub PopolaTipoConto(strTipologiaconto As String)
        Dim ds As DataSet
        ds = DS_Tab_TipoConto(Nothing, strTipologiaconto)
        cmbTipoConto.DataSource = ds.Tables("Tab_TipoConto")
        cmbTipoConto.DisplayMember = "Descrizione"
        cmbTipoConto.ValueMember = "IDTipoConto"
    End Sub

    ''' <summary>
    ''' SelectedValue is IDCodiceIva, the ID that CalcoloIVA, SQL_RicavaAliqIva and the IDAliqIva
    ''' column expect.
    ''' </summary>
    Public Sub PopolaCmbIva()
        Dim myDs As DataSet = SQL_DSTabellaCodiciIva(Nothing)
        cmbCodiceIVA.DataSource = myDs.Tables("TabellaCodiciIva")
        cmbCodiceIVA.DisplayMember = "Descrizione"
        cmbCodiceIVA.ValueMember = "IDCodiceIva"
    End Sub

    ''' <summary>
    ''' Opens the warehouse lookup. The shared intElementoSel is zeroed first, so a lookup closed
    ''' without a choice leaves it at 0. The combo is then reloaded so that rows added in the lookup
    ''' can be selected, and either the chosen ID is selected or the earlier text is put back.
    ''' </summary>
    Private Sub btnMagazzino_Click(sender As Object, e As EventArgs) Handles btnMagazzino.Click
        Try
            intElementoSel = 0
            Dim strElementoCercato = cmbMagazzino.Text
            visTabMagazzini()
            PopolaCmbMagazzino()
            ' Zero means nothing was picked: the previous text is restored, or cleared if it was
            ' empty.
            If intElementoSel = 0 Or intElementoSel = 0 Then
                If Len2(strElementoCercato) = 0 Then
                    cmbMagazzino.Text = Nothing
                Else
                    cmbMagazzino.Text = strElementoCercato
                End If
            Else
                cmbMagazzino.SelectedValue = intElementoSel
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub btnTipoConto_Click(sender As Object, e As EventArgs)
        Try
            intElementoSel = 0
            visTipoConto(strTipologiaCOnto, Me)
            Dim strElementoCercato = cmbTipoConto.Text
            PopolaTipoConto(strTipologiaCOnto)
            If intElementoSel = 0 Or intElementoSel = 0 Then
                If Len2(strElementoCercato) = 0 Then
                    cmbTipoConto.Text = Nothing
                Else
                    cmbTipoConto.Text = strElementoCercato
                End If
            Else
                cmbTipoConto.SelectedValue = intElementoSel
                txtTipologia.Text = SQL_RicavaTipologiaConto(intElementoSel)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same lookup flow for VAT codes; selecting an ID here raises
    ''' cmbCodiceIVA_SelectedIndexChanged, which recomputes the gross price.
    ''' </summary>
    Private Sub btnDescIVA_Click(sender As Object, e As EventArgs) Handles btnDescIVA.Click
        Try
            intElementoSel = 0
            Dim strElementoCercato = cmbCodiceIVA.Text
            visCodiciIva(Me)
            PopolaCmbIva()
            If intElementoSel = 0 Or intElementoSel = 0 Then
                If Len2(strElementoCercato) = 0 Then
                    cmbCodiceIVA.Text = Nothing
                Else
                    cmbCodiceIVA.Text = strElementoCercato
                End If
            Else
                cmbCodiceIVA.SelectedValue = intElementoSel
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes the gross price from txtImporto whenever the VAT code changes, including during
    ''' binding and load. An empty combo text uses ID 0, and any conversion error, such as an empty
    ''' amount, is swallowed so the previous gross price stays.
    ''' </summary>
    Private Sub cmbCodiceIVA_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCodiceIVA.SelectedIndexChanged
        Try
            Dim intAliqIva As Integer
            If Len2(cmbCodiceIVA.Text) = 0 Then
                intAliqIva = 0
            Else
                intAliqIva = Convert.ToInt32(cmbCodiceIVA.SelectedValue)
                Dim decAliqIva As Decimal = SQL_RicavaAliqIva(intAliqIva)
            End If
            ' This converts the rounded display text, so here the gross price is based on
            ' txtImporto and not on the four-decimal hidden price.
            Dim sngImporto As Single = txtImporto.Text
            txtImportoIvato.Text = FormatNumber(CalcoloIVA(sngImporto, intAliqIva), SQL_intNumDecPrz)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same lookup flow for account types, filtered by strTipologiaCOnto. On a pick it also
    ''' refreshes txtTipologia from the chosen ID, because btnUpdate saves that text as
    ''' TipologiaConto.
    ''' </summary>
    Private Sub btnTipoConto_Click_1(sender As Object, e As EventArgs) Handles btnTipoConto.Click
        Try
            intElementoSel = 0
            visTipoConto(strTipologiaCOnto, Me)
            Dim strElementoCercato = cmbTipoConto.Text
            PopolaTipoConto(strTipologiaCOnto)
            If intElementoSel = 0 Or intElementoSel = 0 Then
                If Len2(strElementoCercato) = 0 Then
                    cmbTipoConto.Text = Nothing
                Else
                    cmbTipoConto.Text = strElementoCercato
                End If
            Else
                cmbTipoConto.SelectedValue = intElementoSel
                txtTipologia.Text = SQL_RicavaTipologiaConto(intElementoSel)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtImporto_GotFocus(sender As Object, e As EventArgs) Handles txtImporto.GotFocus
        YellowColor(txtImporto)

    End Sub
    ''' <summary>
    ''' Normalises the net amount and derives the other two prices again; empty, "," or "-" count as
    ''' 0. The hidden price is rebuilt last, to four decimals, by passing the gross text and the VAT
    ''' code ID to scorporoIVA.
    ''' </summary>
    Private Sub txtImporto_LostFocus(sender As Object, e As EventArgs) Handles txtImporto.LostFocus
        WhiteColor(txtImporto)
        If InStr(txtImporto.Text, ",") = 0 And Len(txtImporto.Text) - InStrRev(txtImporto.Text, ".") <> 3 Then txtImporto.Text = txtImporto.Text.Replace(".", ",")
        Dim decImporto As Decimal
        If Len2(txtImporto.Text) = 0 Then
            decImporto = 0
        ElseIf txtImporto.Text = "," Or txtImporto.Text = "-" Then
            decImporto = 0
        Else
            decImporto = txtImporto.Text
        End If
        Dim intAliq As Integer = Convert.ToInt32(cmbCodiceIVA.SelectedValue)
        ' An empty hidden price means a key was typed, so the gross price follows the typed net
        ' amount. Otherwise the untouched four-decimal price is used, so merely tabbing through
        ' keeps 12.3457 instead of the rounded 12.35.
        If Len2(txtPrzAcq4Dec.Text) = 0 Then
            txtImportoIvato.Text = FormatNumber(CalcoloIVA(decImporto, intAliq), SQL_intNumDecPrz)
        Else
            txtImportoIvato.Text = FormatNumber(CalcoloIVA(txtPrzAcq4Dec.Text, intAliq), SQL_intNumDecPrz)
        End If
        txtImporto.Text = FormatNumber(decImporto, SQL_intNumDecPrz)
        txtPrzAcq4Dec.Text = FormatNumber(scorporoIVA(txtImportoIvato.Text, intAliq), 4)
    End Sub
    ''' <summary>
    ''' Filters keystrokes for the net amount. Below '0' (48), only Ctrl+X (24), Backspace (8), '.'
    ''' and ',' pass, and anything above '9' (57) is dropped, so letters and minus signs are
    ''' rejected. Typing "1", "2", "." yields "12,".
    ''' </summary>
    Private Sub txtImporto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporto.KeyPress

        Dim iKeyAscii As Short

        iKeyAscii = Asc(e.KeyChar)

        If iKeyAscii < System.Windows.Forms.Keys.D0 And
            iKeyAscii <> 24 And
            iKeyAscii <> System.Windows.Forms.Keys.Back And
            Not e.KeyChar = "." And
            Not e.KeyChar = "," Then
            iKeyAscii = 0

            'consente il numeri da inserire da tastiera norlale
        ElseIf iKeyAscii > System.Windows.Forms.Keys.D9 Then
            iKeyAscii = 0

            'consente il numeri da inserire da tastiera numerica
        End If
        ' The dot is rewritten as a comma (44), so the text only ever holds one form of decimal
        ' separator.
        If e.KeyChar = "." Then
            iKeyAscii = 44
        End If
        'impede di inserire la virgola dopo.
        If txtImporto.TextLength = 0 And iKeyAscii = 44 Then
            iKeyAscii = 0
        End If
        'impede di inserire piu una virgola
        'consente il reinserimento
        If iKeyAscii = 44 And (txtImporto.Text.IndexOf(",") >= 0) Then
            iKeyAscii = 0
        End If
        ' A zeroed character is handed back, so a rejected keystroke has no visible effect.
        e.KeyChar = Chr(iKeyAscii)
        ' Every keystroke clears the hidden four-decimal price, which tells txtImporto_LostFocus
        ' to rebuild it from the typed net amount.
        txtPrzAcq4Dec.Text = Nothing
    End Sub

    Private Sub txtImportoIvato_GotFocus(sender As Object, e As EventArgs) Handles txtImportoIvato.GotFocus
        YellowColor(txtImportoIvato)

    End Sub
    ''' <summary>
    ''' Same keystroke filter as the net amount, but it leaves the hidden price untouched.
    ''' </summary>
    Private Sub txtImportoIvato_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImportoIvato.KeyPress

        Dim iKeyAscii As Short

        iKeyAscii = Asc(e.KeyChar)

        If iKeyAscii < System.Windows.Forms.Keys.D0 And
            iKeyAscii <> 24 And
            iKeyAscii <> System.Windows.Forms.Keys.Back And
            Not e.KeyChar = "." And
            Not e.KeyChar = "," Then
            iKeyAscii = 0

            'consente il numeri da inserire da tastiera norlale
        ElseIf iKeyAscii > System.Windows.Forms.Keys.D9 Then
            iKeyAscii = 0

            'consente il numeri da inserire da tastiera numerica
        End If
        If e.KeyChar = "." Then
            iKeyAscii = 44
        End If
        'impede di inserire la virgola dopo.
        If txtImportoIvato.TextLength = 0 And iKeyAscii = 44 Then
            iKeyAscii = 0
        End If
        'impede di inserire piu una virgola
        'consente il reinserimento
        If iKeyAscii = 44 And (txtImportoIvato.Text.IndexOf(",") >= 0) Then
            iKeyAscii = 0
        End If
        e.KeyChar = Chr(iKeyAscii)
    End Sub

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves the edit. The unit price is the hidden four-decimal txtPrzAcq4Dec (0 if empty), and
    ''' the movement type read at load chooses the quantity column. For CARICO with price 10 and
    ''' quantity 3, Caricato is 3, Scaricato 0, ImportoTotale 30 and ImportoTotIvato is
    ''' CalcoloIVA(30, code ID). Any other type saves zero quantities and totals.
    ''' </summary>
    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click
        Dim intIDMagazzino As Integer = cmbMagazzino.SelectedValue
        Dim strDescMagazzino = cmbMagazzino.Text
        Dim intIDCodIVA As Integer = cmbCodiceIVA.SelectedValue
        Dim strCodIVA = cmbCodiceIVA.Text
        ' The rate itself is looked up for the AliqIva column, while the ID goes to IDAliqIva and
        ' to CalcoloIVA.
        Dim decAliqIva As Decimal = SQL_RicavaAliqIva(intIDCodIVA)
        intIDTipoCOnto = cmbTipoConto.SelectedValue
        Dim strTipCont = txtTipologia.Text
        Dim decPrezzo As Decimal
        If Len2(txtPrzAcq4Dec.Text) = 0 Then
            decPrezzo = 0
        Else
            decPrezzo = Convert.ToDecimal(txtPrzAcq4Dec.Text)
        End If
        Dim decQtaC As Decimal
        Dim decQtaS As Decimal
        Dim decPrzTot As Decimal
        Dim decIvaTot As Decimal

        If strTipoMovimento = "CARICO" Then
            If Len2(txtQtà.Text) = 0 Then
                decQtaC = 0
            Else
                decQtaC = txtQtà.Text
            End If
            decQtaS = 0
            decPrzTot = decPrezzo * decQtaC
            decIvaTot = CalcoloIVA(decPrzTot, intIDCodIVA)
        ElseIf strTipoMovimento = "SCARICO" Then
            If Len2(txtQtà.Text) = 0 Then
                decQtaS = 0
            Else
                decQtaS = txtQtà.Text
            End If
            decQtaC = 0
            decPrzTot = decPrezzo * decQtaS
            decIvaTot = CalcoloIVA(decPrzTot, intIDCodIVA)
        End If
        ' The descriptive columns Magazzino and TipologiaConto are stored next to their IDs, taken
        ' from the combo text and from txtTipologia.
        Dim Update_sql = "UPDATE MovimentazioneArticoli SET " _
              & "[IDMagazzino] = @IDMagazzino " _
              & ",[Magazzino] = @Magazzino " _
              & ",[IDTipoConto] = @IDTipoConto " _
              & ",[TipologiaConto] = @TipologiaConto " _
              & ",[Caricato] = @Caricato " _
              & ",[Scaricato] = @Scaricato " _
              & ",[IDAliqIva] = @IDAliqIva " _
              & ",[AliqIva] = @AliqIva " _
              & ",[PrezzoUnitario] = @PrezzoUnitario " _
              & ",[PrzUnitarioIvato] = @PrzUnitarioIvato " _
              & ",[ImportoTotale] = @ImportoTotale " _
              & ",[ImportoTotIvato] = @ImportoTotIvato " _
              & " WHERE IDMovArticoli = @IDMovArticoli"
        Using conn As New SqlClient.SqlConnection(strConnServer())
            Dim cmd As New SqlClient.SqlCommand(Update_sql, conn)
            cmd.Parameters.AddWithValue("@IDMagazzino", intIDMagazzino)
            cmd.Parameters.AddWithValue("@Magazzino", Trim(strDescMagazzino))
            cmd.Parameters.AddWithValue("@IDTipoConto", intIDTipoCOnto)
            cmd.Parameters.AddWithValue("@TipologiaConto", strTipCont)
            cmd.Parameters.AddWithValue("@Caricato", decQtaC)
            cmd.Parameters.AddWithValue("@Scaricato", decQtaS)
            cmd.Parameters.AddWithValue("@IDAliqIva", intIDCodIVA)
            cmd.Parameters.AddWithValue("@AliqIva", decAliqIva)
            cmd.Parameters.AddWithValue("@PrezzoUnitario", decPrezzo)
            cmd.Parameters.AddWithValue("@PrzUnitarioIvato", CalcoloIVA(decPrezzo, intIDCodIVA))
            cmd.Parameters.AddWithValue("@ImportoTotale", decPrzTot)
            cmd.Parameters.AddWithValue("@ImportoTotIvato", decIvaTot)
            cmd.Parameters.AddWithValue("@IDMovArticoli", intIDMovArticoli)

            Try
                conn.Open()
                Dim rowsAffected As Integer = cmd.ExecuteNonQuery()
                Console.WriteLine("RowsAffected: {0}", rowsAffected)
                conn.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                Exit Sub
            End Try
        End Using

        ' The owner's grid row _numRIga is updated in place, so the item screen shows the new
        ' values without querying again; the caller must have set _numRIga to that row.
        If FormChiamante = "Form_Articoli" Then
            CType(Owner, Form_Articoli).dgVendite.Item("IDMagazzino_VenditeEAcquisti", _numRIga).Value = intIDMagazzino
            CType(Owner, Form_Articoli).dgVendite.Item("Scaricato_VenditeEAcquisti", _numRIga).Value = decQtaS
            CType(Owner, Form_Articoli).dgVendite.Item("Caricato_VenditeEAcquisti", _numRIga).Value = decQtaC
            CType(Owner, Form_Articoli).dgVendite.Item("col_PrezzoListinoVendita", _numRIga).Value = decPrezzo
            CType(Owner, Form_Articoli).dgVendite.Item("AliqIva_VenditeEAcquisti", _numRIga).Value = decAliqIva
            CType(Owner, Form_Articoli).dgVendite.Item("IDAliqIva_VenditeEAcquisti", _numRIga).Value = intIDCodIVA
        End If
        MessageBox.Show("Modifica effettuata!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Same keystroke filter as the amounts: digits, a single comma that is not first, and a dot
    ''' converted to a comma.
    ''' </summary>
    Private Sub txtQtà_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQtà.KeyPress

        Dim iKeyAscii As Short

        iKeyAscii = Asc(e.KeyChar)

        If iKeyAscii < System.Windows.Forms.Keys.D0 And
            iKeyAscii <> 24 And
            iKeyAscii <> System.Windows.Forms.Keys.Back And
            Not e.KeyChar = "." And
            Not e.KeyChar = "," Then
            iKeyAscii = 0

            'consente il numeri da inserire da tastiera norlale
        ElseIf iKeyAscii > System.Windows.Forms.Keys.D9 Then
            iKeyAscii = 0

            'consente il numeri da inserire da tastiera numerica
        End If
        If e.KeyChar = "." Then
            iKeyAscii = 44
        End If
        'impede di inserire la virgola dopo.
        If txtQtà.TextLength = 0 And iKeyAscii = 44 Then
            iKeyAscii = 0
        End If
        'impede di inserire piu una virgola
        'consente il reinserimento
        If iKeyAscii = 44 And (txtQtà.Text.IndexOf(",") >= 0) Then
            iKeyAscii = 0
        End If
        e.KeyChar = Chr(iKeyAscii)
    End Sub

    Private Sub txtQtà_GotFocus(sender As Object, e As EventArgs) Handles txtQtà.GotFocus
        YellowColor(txtQtà)
    End Sub

    ''' <summary>
    ''' An empty quantity or text that is not a number becomes 0, and the value is shown again
    ''' with SQL_intNumDecQta decimals.
    ''' </summary>
    Private Sub txtQtà_LostFocus(sender As Object, e As EventArgs) Handles txtQtà.LostFocus
        WhiteColor(txtQtà)
        Dim decIvaTot As Decimal
        If Len2(txtQtà.Text) = 0 Then
            decIvaTot = 0
        ElseIf Not Decimal.TryParse(txtQtà.Text, decIvaTot) Then
            decIvaTot = 0
        End If

        txtQtà.Text = FormatNumber(decIvaTot, SQL_intNumDecQta)
    End Sub

    Public intIDDettagliDoc As Integer
    ''' <summary>
    ''' Row index in the owner's dgVendite grid that shows this movement; btnUpdate writes to it.
    ''' </summary>
    Public _numRIga As Integer
    Private intIDTipoCOnto As Integer
    Private strTipoMovimento As String
    ''' <summary>
    ''' ID and type code of the source document, set by the caller and used only by btnVisDoc.
    ''' </summary>
    Public intIDDoc As Integer
    Public intIDTipoDoc As Integer
    ''' <summary>
    ''' Opens the source document according to intIDTipoDoc. Types 2 and 7 first look up the invoice
    ''' type through SQL_RicavaTipoFatt, and unlisted types do nothing. The wait cursor and the
    ''' Attendere window are reset on both the normal path and the error path.
    ''' </summary>
    Private Sub btnModifica_Click(sender As Object, e As EventArgs) Handles btnVisDoc.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Attendere.Show()
            Select Case intIDTipoDoc
                Case 1, 14
                    ApriDocumentoDiVendita(Me, intIDDoc, intIDTipoDoc, Nothing)

                Case 2
                    Dim strTipofat = SQL_RicavaTipoFatt(intIDDoc)
                    ApriDocumentoDiVendita(Me, intIDDoc, intIDTipoDoc, strTipofat)

                Case 17 'reso
                    ApriResoDaCliente(Me, intIDDoc, intIDTipoDoc)

                Case 7


                    Dim strTipo7 = SQL_RicavaTipoFatt(intIDDoc)
                    ApriDocumentoDiVendita(Me, intIDDoc, intIDTipoDoc, strTipo7)

                Case 11
                    ApriDocumentoDiVendita(Me, intIDDoc, 11, Nothing)

                Case 12
                    ApriDocumentoDiVendita(Me, intIDDoc, 12, Nothing)

                Case 5
                    ApriDocumentoDiVendita(Me, intIDDoc, intIDTipoDoc, Nothing)

                Case 6
                    ApriDocumentoDiVendita(Me, intIDDoc, intIDTipoDoc, Nothing)

                Case 8
                    ApriVenditaBanco(Me, intIDDoc)

                Case 10
                    ApriRegFattCarico(Me, intIDDoc, intIDTipoDoc)

                Case 16
                    ApriSkIntervento(Me, intIDDoc, intIDTipoDoc)

            End Select
            Me.Cursor = Cursors.Default
            Attendere.Close()
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Attendere.Close()
        End Try
    End Sub


End Class
