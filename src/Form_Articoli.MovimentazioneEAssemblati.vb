Imports System.Data.SqlClient

Partial Public Class Form_Articoli
    Inherits System.Windows.Forms.Form


#Region "GESTIONE MOVIMENTAZIONE"

    ''' <summary>
    ''' Builds a filter fragment from the movement-type radio buttons and the date options, loads
    ''' the matching movements into dgVendite and then fills the quantity and amount totals. Every
    ''' fragment begins with AND and is passed unchanged to SQL_DSMovimentazioneArticoli. If none of
    ''' the three type options is checked, strSqlFiltro stays empty, so no article condition is
    ''' added at all.
    ''' </summary>
    Public Sub FiltraRapportoVenditeAcqXIDArt(ByVal intIDArt As Integer)

        Dim strSqlFiltro As String = ""
        Dim strSqlDate As String = ""
        Dim strSceltaCercaPerDateMov As String

        ' "All" mode puts no condition on Caricato, shows both the sale and the purchase columns,
        ' and highlights both total panels.
        If opzTutto.Checked Then
            strSqlFiltro = "AND IDArticolo ='" & intIDArt & "' AND IDArticolo <> 0"
            dgVendite.Columns("col_PrezzoListinoVendita").Visible = True
            dgVendite.Columns("col_PrzAcquistoScontato_VA").Visible = True
            dgVendite.Columns("Scaricato_VenditeEAcquisti").Visible = True
            dgVendite.Columns("Caricato_VenditeEAcquisti").Visible = True
            dgVendite.Columns("col_PrzAcquistoScontato_VA").HeaderText = "Prezzo Acquisto (iva escl.)"
            dgVendite.Columns("col_PrezzoListinoVendita").HeaderText = "Prezzo Vendita (iva escl.)"
            Me.dgVendite.Columns("colDataFattAcquisto").Visible = True
            Me.dgVendite.Columns("DataOperazione_VenditeEAcquisti").Visible = True
            Me.panAcquistato.BackColor = Color.YellowGreen
            Me.panVenduto.BackColor = Color.YellowGreen
        ElseIf opzVenduto.Checked Then
            ' Sold mode keeps only rows with Caricato = 0. It shows the sale price and the
            ' unloaded quantity, hides the purchase columns and highlights only the sold panel.
            strSqlFiltro = "AND IDArticolo ='" & intIDArt & "' AND Caricato = 0 AND IDArticolo <> 0"
            dgVendite.Columns("col_PrezzoListinoVendita").Visible = True
            dgVendite.Columns("col_PrezzoListinoVendita").HeaderText = "Prezzo Vendita (iva escl.)"
            dgVendite.Columns("Scaricato_VenditeEAcquisti").Visible = True
            dgVendite.Columns("Caricato_VenditeEAcquisti").Visible = False
            dgVendite.Columns("col_PrzAcquistoScontato_VA").Visible = False
            Me.dgVendite.Columns("DataOperazione_VenditeEAcquisti").Visible = True
            Me.dgVendite.Columns("colDataFattAcquisto").Visible = False
            Me.panAcquistato.BackColor = Color.Transparent
            Me.panVenduto.BackColor = Color.YellowGreen
        ElseIf opzAcquistato.Checked Then
            ' Purchased mode is the mirror of sold mode: it keeps rows where Caricato is non-zero
            ' and shows only the purchase price, the loaded quantity and the purchase invoice
            ' date.
            strSqlFiltro = "AND IDArticolo ='" & intIDArt & "' AND Caricato <> 0 AND IDArticolo <> 0"
            dgVendite.Columns("col_PrzAcquistoScontato_VA").Visible = True
            dgVendite.Columns("col_PrzAcquistoScontato_VA").HeaderText = "Prezzo Acquisto (iva escl.)"
            dgVendite.Columns("Scaricato_VenditeEAcquisti").Visible = False
            dgVendite.Columns("Caricato_VenditeEAcquisti").Visible = True
            dgVendite.Columns("col_PrezzoListinoVendita").Visible = False
            Me.dgVendite.Columns("DataOperazione_VenditeEAcquisti").Visible = False
            Me.dgVendite.Columns("colDataFattAcquisto").Visible = True
            Me.panAcquistato.BackColor = Color.YellowGreen
            Me.panVenduto.BackColor = Color.Transparent
        End If

        ' A single style object is shared by both price columns. Its decimals come from
        ' SQL_intNumDecPrz, so a value of 3 gives the format "N3", which shows 1234.5 as 1,234.500
        ' with the current culture's separators. A null cell is shown as 0.
        Dim CellStyle As New DataGridViewCellStyle
        CellStyle.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Dim intNumDecPrz As Integer = SQL_intNumDecPrz()
        Dim StrNumDec As String
        StrNumDec = Convert.ToString(intNumDecPrz)
        CellStyle.Format = "N" & StrNumDec
        CellStyle.NullValue = "0"

        col_PrzAcquistoScontato_VA.DefaultCellStyle = CellStyle
        col_PrezzoListinoVendita.DefaultCellStyle = CellStyle

        'FILTRO PER DATE
        If opzEDCercaPerDate.Checked Then
            ' DataInizio and DataFine are not declared here and are assigned only in this branch.
            ' CDate raises an exception if either text box does not hold a valid date.
            strSceltaCercaPerDateMov = "PerDate"
            DataInizio = CDate(ED_DataInizio.Text)
            DataFine = CDate(ED_DataFine.Text)
        End If

        ' The date options are tested as separate Ifs, so the last checked one wins. If none is
        ' checked, strSceltaCercaPerDateMov stays Nothing.
        If opzEDGiornoCorr.Checked Then
            strSceltaCercaPerDateMov = "GiornoCorr"
        End If

        If opzEDMeseCorrente.Checked Then
            strSceltaCercaPerDateMov = "MeseCorr"
        End If

        If opzEDFinoAdOggi.Checked Then
            ' Nothing matches no Case below, so strSqlDate stays empty and the whole history is
            ' returned.
            strSceltaCercaPerDateMov = Nothing
        End If

        Select Case strSceltaCercaPerDateMov
            Case "GiornoCorr"
                ' Matches the current day by comparing day, month and year separately against
                ' giornoCorr, intMeseCorr and intAnnoCorr.
                strSqlDate = " AND DATEPART(DAY, DataOperazione) = '" & giornoCorr & "' AND DATEPART(month, DataOperazione) = '" & intMeseCorr & "' AND DATEPART(YEAR, DataOperazione) = '" & intAnnoCorr & "'"
            Case "MeseCorr"
                strSqlDate = " AND DATEPART(month, DataOperazione) = '" & intMeseCorr & "' AND DATEPART(YEAR, DataOperazione) = '" & intAnnoCorr & "'"
            Case "PerDate"
                ' Both bounds are inclusive, and the dates are sent through FormattaDataISO.
                strSqlDate = " AND DataOperazione >= '" & FormattaDataISO(DataInizio) & "' AND DataOperazione <= '" & FormattaDataISO(DataFine) & "'"
        End Select

        strSqlFiltro = strSqlFiltro & strSqlDate

        Dim DSFiltraMovimenti As DataSet
        ' The grid is bound to the "MovimentazioneArticoli" member, but
        ' SommaTotali_VenditaEAcquisti reads Tables(0). The totals match the grid only while these
        ' are the same table.
        DSFiltraMovimenti = SQL_DSMovimentazioneArticoli(strSqlFiltro, Nothing)

        ' With auto-generation off, only the designer's columns appear, filled through their
        ' DataPropertyName.
        dgVendite.AutoGenerateColumns = False
        dgVendite.DataSource = DSFiltraMovimenti
        dgVendite.DataMember = "MovimentazioneArticoli"

        SommaTotali_VenditaEAcquisti(DSFiltraMovimenti)

        ' For article 0 the highlight set above is cleared. Each mode's filter then contains both
        ' IDArticolo = '0' and IDArticolo <> 0, so no rows can match.
        If intIDArt = 0 Then
            Me.panAcquistato.BackColor = Color.Transparent
            Me.panVenduto.BackColor = Color.Transparent
        End If
    End Sub


    ''' <summary>
    ''' Re-runs the whole filter because the VAT-inclusive choice is read inside
    ''' SommaTotali_VenditaEAcquisti. It uses the intIDArticolo field, not the text box, and runs
    ''' only when Len2 of the ID text is non-zero.
    ''' </summary>
    Private Sub chkMostraIvatiSkVenditeEAcq_Click(sender As Object, e As EventArgs) Handles chkMostraIvatiSkVenditeEAcq.Click
        If Len2(txtIDArticolo.Text) <> 0 Then
            FiltraRapportoVenditeAcqXIDArt(intIDArticolo)
        End If
    End Sub

    ''' <summary>
    ''' Sums quantities and amounts over the movement rows, classified by TipologiaConto and
    ''' TipoMovimento. Quantities follow the movement: CARICO adds Caricato to the acquired count
    ''' and SCARICO adds Scaricato to the sold count. Amounts follow the account: Costo goes to
    ''' purchase amounts and Ricavo to sale amounts. Example: Costo/CARICO with 10 and 100,
    ''' Ricavo/SCARICO with 4 and 60, and Ricavo/CARICO with 1 and 15 give an acquired quantity of
    ''' 11, a sold quantity of 4, purchases of 100 and sales of 75. Rows with any other combination
    ''' are ignored.
    ''' </summary>
    Sub SommaTotali_VenditaEAcquisti(ByVal DSFiltraMovimenti As DataSet)

        Dim i As Integer

        Dim strTipoConto As String
        Dim strTipoMov As String
        Dim CespIdentAcquisito As Decimal = 0
        Dim CespIdentVenduto As Decimal = 0
        Dim ImportoAcquisito As Decimal = 0
        Dim ImportoVenduto As Decimal = 0
        Dim ivatoImportoAcquisito As Decimal = 0
        Dim ivatoImportoVenduto As Decimal = 0

        ' Both the net and the VAT-inclusive sums are always accumulated, so toggling the checkbox
        ' only changes which pair is shown.
        For i = 0 To DSFiltraMovimenti.Tables(0).Rows.Count - 1
            strTipoConto = DSFiltraMovimenti.Tables(0).Rows(i)("TipologiaConto").ToString
            strTipoMov = DSFiltraMovimenti.Tables(0).Rows(i)("TipoMovimento").ToString

            If strTipoConto = "Costo" And strTipoMov = "CARICO" Then 'SOMMA CEPSITI ACQUISTATI
                CespIdentAcquisito = CespIdentAcquisito + DSFiltraMovimenti.Tables(0).Rows(i)("Caricato")
                ImportoAcquisito = ImportoAcquisito + DSFiltraMovimenti.Tables(0).Rows(i)("ImportoTotale")
                ivatoImportoAcquisito = ivatoImportoAcquisito + DSFiltraMovimenti.Tables(0).Rows(i)("ImportoTotIvato")
            ElseIf strTipoConto = "Ricavo" And strTipoMov = "SCARICO" Then 'SOMMA CEPSITI VENDUTI
                CespIdentVenduto = CespIdentVenduto + DSFiltraMovimenti.Tables(0).Rows(i)("Scaricato")
                ImportoVenduto = ImportoVenduto + DSFiltraMovimenti.Tables(0).Rows(i)("ImportoTotale")
                ivatoImportoVenduto = ivatoImportoVenduto + DSFiltraMovimenti.Tables(0).Rows(i)("ImportoTotIvato")
            ElseIf strTipoConto = "Costo" And strTipoMov = "SCARICO" Then
                CespIdentVenduto = CespIdentVenduto + DSFiltraMovimenti.Tables(0).Rows(i)("Scaricato")
                ImportoAcquisito = ImportoAcquisito + DSFiltraMovimenti.Tables(0).Rows(i)("ImportoTotale")
                ivatoImportoAcquisito = ivatoImportoAcquisito + DSFiltraMovimenti.Tables(0).Rows(i)("ImportoTotIvato")
            ElseIf strTipoConto = "Ricavo" And strTipoMov = "CARICO" Then 'RESO MERCE SCTAURITO
                CespIdentAcquisito = CespIdentAcquisito + DSFiltraMovimenti.Tables(0).Rows(i)("Caricato")
                ImportoVenduto = ImportoVenduto + DSFiltraMovimenti.Tables(0).Rows(i)("ImportoTotale")
                ivatoImportoVenduto = ivatoImportoVenduto + DSFiltraMovimenti.Tables(0).Rows(i)("ImportoTotIvato")
            End If

        Next

        ' Quantities use the SQL_intNumDecQta decimals. Amounts use the format string that
        ' RicavaFormattazioneNumeri builds from SQL_intNumDecTotDoc and _TipoValuta.
        txtTotAcquistato.Text = FormatNumber(CespIdentAcquisito, SQL_intNumDecQta)
        txtTotvenduto.Text = FormatNumber(CespIdentVenduto, SQL_intNumDecQta)
        If Not chkMostraIvatiSkVenditeEAcq.Checked Then
            txtTotImpVend.Text = Format(ImportoVenduto, RicavaFormattazioneNumeri(SQL_intNumDecTotDoc, _TipoValuta))
            txtTotImportoAcq.Text = Format(ImportoAcquisito, RicavaFormattazioneNumeri(SQL_intNumDecTotDoc, _TipoValuta))
        Else
            txtTotImpVend.Text = Format(ivatoImportoVenduto, RicavaFormattazioneNumeri(SQL_intNumDecTotDoc, _TipoValuta))
            txtTotImportoAcq.Text = Format(ivatoImportoAcquisito, RicavaFormattazioneNumeri(SQL_intNumDecTotDoc, _TipoValuta))
        End If
    End Sub


    ''' <summary>
    ''' Each type option re-runs the filter on click, so the columns, highlights and totals switch
    ''' together. There is no reload while the article ID box is empty.
    ''' </summary>
    Private Sub opzVenduto_Click(sender As Object, e As EventArgs) Handles opzVenduto.Click
        If Len2(txtIDArticolo.Text) <> 0 Then
            FiltraRapportoVenditeAcqXIDArt(intIDArticolo)
        End If
    End Sub

    Private Sub opzAcquistato_Click(sender As Object, e As EventArgs) Handles opzAcquistato.Click
        If Len2(txtIDArticolo.Text) <> 0 Then
            FiltraRapportoVenditeAcqXIDArt(intIDArticolo)
        End If
    End Sub

    Private Sub opzTutto_Click(sender As Object, e As EventArgs) Handles opzTutto.Click
        If Len2(txtIDArticolo.Text) <> 0 Then
            FiltraRapportoVenditeAcqXIDArt(intIDArticolo)
        End If
    End Sub

#End Region

#Region "INSERIMENTO NUOVO ARTICOLO (assemblato) PER ASSEMBLAGGIO"

    ''' <summary>
    ''' Runs only when SQL_VerifEsistIDArtInARTICOLI_PROD finds components for the article. It
    ''' appends one dgElementiArtAss row per ARTICOLI_PROD record, then formats the cells and
    ''' recomputes the totals. Existing grid rows are not cleared first.
    ''' </summary>
    Public Sub FiltraArtAssemblXIDArticolo(ByVal intIDArt As Integer)

        If SQL_VerifEsistIDArtInARTICOLI_PROD(CStr(intIDArt)) = True Then

            Dim i As Integer = 0
            Dim IDProdotto As Integer
            Dim IDArtProd As Integer
            Dim IDCodiceIva As Integer
            Dim IDMovArticoli As Integer
            Dim IDTipoConto As Integer
            Dim IDCategoriaProd As Integer
            Dim IDTipologia As Integer
            Dim CodArticoloProd As String
            Dim DescrizioneProd As String
            Dim CostoDiProduzione_VA As Decimal
            Dim quantita As Single
            Dim Residuo As Single
            Dim ImportoResiduo As Single
            Dim UltimoFornitore As String

            Dim DSElencoArtAssembl As DataSet
            DSElencoArtAssembl = SQL_DSTabARTICOLI_PROD(" WHERE ARTICOLI_PROD.IDArticolo = '" & intIDArt & "'", Nothing)

            For Z As Integer = 0 To DSElencoArtAssembl.Tables(0).Rows.Count - 1

                ' Required columns are assigned directly, while the nullable ones below are tested
                ' with IsDBNull and given defaults.
                IDProdotto = DSElencoArtAssembl.Tables(0).Rows(Z)("ID")
                IDArtProd = DSElencoArtAssembl.Tables(0).Rows(Z)("IDArtProd")
                CodArticoloProd = DSElencoArtAssembl.Tables(0).Rows(Z)("CodArticoloProd")
                DescrizioneProd = DSElencoArtAssembl.Tables(0).Rows(Z)("DescrizioneProd")
                quantita = DSElencoArtAssembl.Tables(0).Rows(Z)("Quantità")
                CostoDiProduzione_VA = DSElencoArtAssembl.Tables(0).Rows(Z)("PrezzoFornitore")
                IDCodiceIva = DSElencoArtAssembl.Tables(0).Rows(Z)("IDCodiceIva")
                IDMovArticoli = DSElencoArtAssembl.Tables(0).Rows(Z)("IDMovArticoli")
                IDTipoConto = DSElencoArtAssembl.Tables(0).Rows(Z)("IDTipoConto")

                ' A null available quantity counts as zero stock, so the whole required quantity
                ' becomes the shortfall.
                If IsDBNull(DSElencoArtAssembl.Tables(0).Rows(Z)("QtàDisponibile")) Then
                    Residuo = 0
                Else
                    Residuo = DSElencoArtAssembl.Tables(0).Rows(Z)("QtàDisponibile")
                End If

                If IsDBNull(DSElencoArtAssembl.Tables(0).Rows(Z)("IDCategoriaProd")) Then
                    IDCategoriaProd = 0
                Else
                    IDCategoriaProd = DSElencoArtAssembl.Tables(0).Rows(Z)("IDCategoriaProd")
                End If

                If IsDBNull(DSElencoArtAssembl.Tables(0).Rows(Z)("UltimoFornitore")) Then
                    UltimoFornitore = Nothing
                Else
                    UltimoFornitore = DSElencoArtAssembl.Tables(0).Rows(Z)("UltimoFornitore")
                End If

                If IsDBNull(DSElencoArtAssembl.Tables(0).Rows(Z)("IDTipologia")) Then
                    IDTipologia = 0
                Else
                    IDTipologia = DSElencoArtAssembl.Tables(0).Rows(Z)("IDTipologia")
                End If

                '-------------------------------------------------------------------------------------

                i = dgElementiArtAss.RowCount
                ' i holds RowCount taken before Add, which is used as the new row's index.
                dgElementiArtAss.Rows.Add()

                ' These column indexes are read back by RegistraElementiProdAssemblato. Any change
                ' to the column order must be made in both places.
                dgElementiArtAss.Item(0, i).Value = IDProdotto
                dgElementiArtAss.Item(1, i).Value = intIDArt
                dgElementiArtAss.Item(2, i).Value = IDArtProd
                dgElementiArtAss.Item(3, i).Value = CodArticoloProd
                dgElementiArtAss.Item(4, i).Value = DescrizioneProd
                dgElementiArtAss.Item(5, i).Value = quantita
                dgElementiArtAss.Item(6, i).Value = CostoDiProduzione_VA
                ' Column 7 holds the unit cost with VAT added by CalcoloIVA for the component's
                ' VAT code.
                dgElementiArtAss.Item(7, i).Value = CalcoloIVA(CostoDiProduzione_VA, IDCodiceIva)
                dgElementiArtAss.Item(8, i).Value = IDCodiceIva
                dgElementiArtAss.Item(9, i).Value = IDTipoConto
                dgElementiArtAss.Item(10, i).Value = Residuo
                dgElementiArtAss.Item(12, i).Value = IDCategoriaProd
                dgElementiArtAss.Item(13, i).Value = IDTipologia
                dgElementiArtAss.Item(14, i).Value = UltimoFornitore

                ' The shortfall is computed only for rows that point to a real article (IDArtProd
                ' non-zero). It is the required quantity minus the available stock, floored at
                ' zero. With quantita 5 and Residuo 2 it is 3; with Residuo 7 it is 0.
                If IDArtProd <> 0 Then
                    If Residuo < quantita Then
                        ImportoResiduo = quantita - Residuo
                    Else
                        ImportoResiduo = 0
                    End If
                Else
                    ImportoResiduo = 0
                End If
                dgElementiArtAss.Item(11, i).Value = ImportoResiduo

                i = i + 1
            Next

            ' Formatting and totals run once, after all rows are added.
            FormattaCellaPrezziEQta()
            CalcolaTotaliDett()
        End If
    End Sub

    ''' <summary>
    ''' Writes every grid row to ARTICOLI_PROD for the given assembled article through
    ''' SQL_RegistraInTabARTICOLI_PROD. Cells are read by the same indexes that
    ''' FiltraArtAssemblXIDArticolo fills. Cell values are converted implicitly to the local types.
    ''' </summary>
    Sub RegistraElementiProdAssemblato(ByVal intIDArt As Integer)

        Dim IDProdotto As Integer
        Dim CodArticoloProd As String
        Dim DescrizioneProd As String
        Dim CostoDiProduzione_VA As Decimal
        Dim IvatoCostoDiProduz As Decimal
        Dim quantita As Single
        Dim IDCodiceIva As Integer
        Dim IDTipoConto As Integer
        Dim IDCategoriaProd As Integer
        Dim IDTipologia As Integer

        For Z As Integer = 0 To dgElementiArtAss.RowCount - 1

            ' Column 2 holds the component's article ID, not the row ID in column 0, despite the
            ' variable name.
            IDProdotto = dgElementiArtAss.Item(2, Z).Value
            CodArticoloProd = dgElementiArtAss.Item(3, Z).Value
            DescrizioneProd = dgElementiArtAss.Item(4, Z).Value
            quantita = dgElementiArtAss.Item(5, Z).Value
            CostoDiProduzione_VA = dgElementiArtAss.Item(6, Z).Value
            IvatoCostoDiProduz = dgElementiArtAss.Item(7, Z).Value
            IDCodiceIva = dgElementiArtAss.Item(8, Z).Value
            IDTipoConto = dgElementiArtAss.Item(9, Z).Value
            IDCategoriaProd = dgElementiArtAss.Item(12, Z).Value
            IDTipologia = dgElementiArtAss.Item(13, Z).Value

            ' Two literal zeros are passed in fixed positions between the VAT code and the account
            ' type.
            SQL_RegistraInTabARTICOLI_PROD(intIDArt, IDProdotto, CodArticoloProd, DescrizioneProd, quantita, CostoDiProduzione_VA, _
                                           IDCodiceIva, 0, 0, IDTipoConto, IDCategoriaProd, IDTipologia)
        Next

    End Sub

    ''' <summary>
    ''' Sets or clears the Assemblato flag of one ARTICOLI row with a parameterized UPDATE on its
    ''' own connection.
    ''' </summary>
    Sub ImpostaStatoAssemblato(intIDArt As Integer, bitAssemblato As Boolean)
        Dim strSql As String
        Dim cn As New SqlConnection(strConnServer)
        cn.Open()
        Try

            strSql = "UPDATE ARTICOLI  SET [Assemblato] = @Assemblato WHERE IDArticolo = @IDArticolo"
            Dim myCmd As New SqlCommand(strSql, cn)
            myCmd.Parameters.AddWithValue("@Assemblato", bitAssemblato)
            myCmd.Parameters.AddWithValue("@IDArticolo", intIDArt)
            myCmd.ExecuteNonQuery()

        Finally
            cn.Close()
        End Try
    End Sub

#End Region

#Region "GESTIONE CC"

    ''' <summary>
    ''' Fills the help box with the explanatory text about items tracked by serial number or by lot
    ''' and expiry.
    ''' </summary>
    Sub desc()
        txtDescrLottiSeriali.Text = "ARTICOLI CON NUMERO SERIALE – ARTICOLI CON LOTTO E SCADENZA" & vbCrLf & _
        "Questi articoli hanno una caratteristica che li accomuna: il numero seriale o numero di lotto ed una data di scadenza. " & vbCrLf & _
        "Tutti i telefonini, ad esempio, hanno il codice Imei che li identifica univocamente, un pacco di pasta Barilla ha sulla confezione un numero che indica il lotto di produzione e la data di scadenza. " & vbCrLf & _
        "Questi due semplici esempi rappresentano due famiglie di articoli: gli articoli con numero seriale e gli articoli con lotto e scadenza." & vbCrLf & _
        " Ogni volta che compri o vendi un articolo con seriale o con lotto e scadenza, devi indicare il numero seriale o lotto in modo da poter tracciare con assoluta certezza i movimenti dell’articolo: " & vbCrLf & _
        "saprai esattamente quando hai comprato e venduto un telefonino, saprai esattamente quali cartoni di pasta Barilla stanno per scadere."
    End Sub

#End Region

    ''' <summary>
    ''' The free fields are turned yellow while focused and white again on leaving.
    ''' </summary>
    Private Sub txtCampoLibero1_GotFocus(sender As Object, e As EventArgs) Handles txtCampoLibero1.GotFocus
        YellowColor(txtCampoLibero1)
    End Sub

    Private Sub txtCampoLibero1_LostFocus(sender As Object, e As EventArgs) Handles txtCampoLibero1.LostFocus
        WhiteColor(txtCampoLibero1)
    End Sub

    Private Sub txtCampoLibero2_GotFocus(sender As Object, e As EventArgs) Handles txtCampoLibero2.GotFocus
        YellowColor(txtCampoLibero2)
    End Sub

    Private Sub txtCampoLibero2_LostFocus(sender As Object, e As EventArgs) Handles txtCampoLibero2.LostFocus
        WhiteColor(txtCampoLibero2)
    End Sub

#Region "GESTIONE CONTI"

    ''' <summary>
    ''' Opens the revenue account picker with visTipoConto and then reads intElementoSel. The test
    ''' passes when intElementoSel differs from its type's default value. Any exception is caught
    ''' and its message shown, leaving whatever fields were already written.
    ''' </summary>
    Private Sub btnContoVendita_Click(sender As Object, e As EventArgs) Handles btnContoVendita.Click
        Try
            Call visTipoConto("Ricavo", Me)

            If intElementoSel <> Nothing Or intElementoSel <> Nothing Then
                _TextContoVendita(intElementoSel)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try

    End Sub


    ''' <summary>
    ''' Same flow as the sales button, but it opens the "Costo" account list and fills the purchase
    ''' account fields.
    ''' </summary>
    Private Sub btnContoAcquisto_Click(sender As Object, e As EventArgs) Handles btnContoAcquisto.Click
        Try
            Call visTipoConto("Costo", Me)

            If intElementoSel <> Nothing Or intElementoSel <> Nothing Then
                _TextContoAcquisti(intElementoSel)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Fills the sales account fields from the ID held in cl.idVenditaMerce.
    ''' </summary>
    Public Sub ImpostaControPartitaVenditaPredef()

        Dim intID As Integer = cl.idVenditaMerce
        _TextContoVendita(intID)
    End Sub

    ''' <summary>
    ''' Fills the purchase account fields from the ID held in cl.idAcquistoMerce.
    ''' </summary>
    Public Sub ImpostaControPartitaAcqPredef()

        Dim intID As Integer = cl.idAcquistoMerce
        _TextContoAcquisti(intID)
    End Sub

    ''' <summary>
    ''' Writes the account ID, then runs five separate scalar queries on Tab_TipoConto for that ID.
    ''' CodConto1 and CodConto2 are joined with a dot, so 70 and 01 give "70.01". The description,
    ''' counterpart code and type are trimmed.
    ''' </summary>
    Private Sub _TextContoVendita(ByVal intID As Integer)

        txtIDContoVendita.Text = intID

        Dim StrCodConto1 As String = Convert.ToString(cl.sqlScalar_str("SELECT CodConto1 FROM Tab_TipoConto WHERE IDTipoConto = '" & intID & "'"))
        Dim StrCodConto2 As String = Convert.ToString(cl.sqlScalar_str("SELECT CodConto2 FROM Tab_TipoConto WHERE IDTipoConto = '" & intID & "'"))
        txtCodContoVen.Text = StrCodConto1 & "." & StrCodConto2

        txtContoVendita.Text = Trim(cl.sqlScalar_str("SELECT Descrizione FROM Tab_TipoConto WHERE IDTipoConto = '" & intID & "'"))
        txtCodContropartitaVend.Text = Trim(cl.sqlScalar_str("SELECT CodContropartita FROM Tab_TipoConto WHERE IDTipoConto = '" & intID & "'"))
        txtTipologiaVend.Text = Trim(cl.sqlScalar_str("SELECT Tipologia FROM Tab_TipoConto WHERE IDTipoConto = '" & intID & "'"))
    End Sub


    ''' <summary>
    ''' Purchase twin of _TextContoVendita: the same five queries, written to the purchase text
    ''' boxes. Any change to one should be mirrored in the other.
    ''' </summary>
    Private Sub _TextContoAcquisti(ByVal intID As Integer)

        txtIDcontoAcq.Text = intID

        Dim StrCodConto1 As String = Convert.ToString(cl.sqlScalar_str("SELECT CodConto1 FROM Tab_TipoConto WHERE IDTipoConto = '" & intID & "'"))
        Dim StrCodConto2 As String = Convert.ToString(cl.sqlScalar_str("SELECT CodConto2 FROM Tab_TipoConto WHERE IDTipoConto = '" & intID & "'"))
        txtCodContoAcq.Text = StrCodConto1 & "." & StrCodConto2

        txtContoAcq.Text = Trim(cl.sqlScalar_str("SELECT Descrizione FROM Tab_TipoConto WHERE IDTipoConto = '" & intID & "'"))
        txtCodContropartitaAcq.Text = Trim(cl.sqlScalar_str("SELECT CodContropartita FROM Tab_TipoConto WHERE IDTipoConto = '" & intID & "'"))
        txtTipologiaAcq.Text = Trim(cl.sqlScalar_str("SELECT Tipologia FROM Tab_TipoConto WHERE IDTipoConto = '" & intID & "'"))
    End Sub

#End Region


    ''' <summary>
    ''' Places the search menu relative to the form: X comes from the label, and Y is the search
    ''' panel's top plus the label height.
    ''' </summary>
    Private Sub lblRicercaPer_Click(sender As Object, e As EventArgs) Handles lblRicercaPer.Click

        Dim X As Integer = lblRicercaPer.Location.X
        Dim Y As Integer = PanRicerca.Location.Y
        Dim H As Integer = lblRicercaPer.Height
        Y = Y + H
        ContextMenuRicerca.Show(Me, X, Y)

    End Sub

    ''' <summary>
    ''' Toggles the clicked item first. For the three known captions, the Select then leaves exactly
    ''' one item checked, so the toggle is overridden; any other caption keeps only the toggle.
    ''' </summary>
    Private Sub ContextMenuRicerca_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ContextMenuRicerca.ItemClicked
        If CType(e.ClickedItem, ToolStripMenuItem).Checked Then
            CType(e.ClickedItem, ToolStripMenuItem).Checked = False
        Else
            CType(e.ClickedItem, ToolStripMenuItem).Checked = True
        End If

        txtRicerca.Text = Nothing
        ' Choices are matched by caption text, and items 0 to 2 are assumed to be code,
        ' description and barcode in that order. Renaming or reordering the menu items breaks the
        ' selection. The barcode label text differs from its caption.
        Select Case e.ClickedItem.ToString
            Case "Codice Articolo"
                With ContextMenuRicerca.Items
                    txtRicerca.Visible = True
                    CType(.Item(0), ToolStripMenuItem).Checked = True
                    CType(.Item(1), ToolStripMenuItem).Checked = False
                    CType(.Item(2), ToolStripMenuItem).Checked = False
                    lblRicerca.Text = "Codice Articolo"
                End With

            Case "Descrizione"
                With ContextMenuRicerca.Items
                    txtRicerca.Visible = True
                    CType(.Item(0), ToolStripMenuItem).Checked = False
                    CType(.Item(1), ToolStripMenuItem).Checked = True
                    CType(.Item(2), ToolStripMenuItem).Checked = False
                    lblRicerca.Text = "Descrizione"
                End With

            Case "Cod. Barre"
                With ContextMenuRicerca.Items
                    txtRicerca.Visible = True
                    CType(.Item(0), ToolStripMenuItem).Checked = False
                    CType(.Item(1), ToolStripMenuItem).Checked = False
                    CType(.Item(2), ToolStripMenuItem).Checked = True
                    lblRicerca.Text = "Codice a barre"
                End With

        End Select

        ' If dlgArticoli is open, it is closed and reopened through VisualizzaFormDlg after the
        ' search mode changes.
        If VerificaFormAperto("dlgArticoli") Then
            ChiusuraForm_PerNome("dlgArticoli")
            VisualizzaFormDlg()
        End If

    End Sub

    ''' <summary>
    ''' Updates the intIDArticolo field from the text box, using Nothing when it is empty.
    ''' Convert.ToInt32 raises an exception on non-numeric text.
    ''' </summary>
    Private Sub btnVisualizzaElementi_Click(sender As Object, e As EventArgs) Handles btnVisualizzaElementi.Click
        If Len2(txtIDArticolo.Text) = 0 Then
            intIDArticolo = Nothing
        Else
            intIDArticolo = Convert.ToInt32(Me.txtIDArticolo.Text)
        End If
        visElencoArticoliPerProduzione(Me, intIDArticolo)

        ' The final-cost button is enabled only if visElencoArticoliPerProduzione left rows in the
        ' components grid.
        If dgElementiArtAss.RowCount > 0 Then
            Me.btnAggCostoProdFinale.Enabled = True
        Else
            Me.btnAggCostoProdFinale.Enabled = False
        End If

    End Sub
End Class
