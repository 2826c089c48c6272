Imports System.Data.SqlClient
Imports System
Imports ClosedXML.Excel
Imports System.Linq


Partial Public Class FormSkIntervento
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends one new row to dgDettagli for each row in the first table of DSDettagli, so rows
    ''' already in the grid stay in place. Each row's cells are filled, formatted and recalculated
    ''' by CalcoliInDettagli before the next source row is read. The payment balance is recalculated
    ''' once, after the loop. intIDArticolo is not declared here, so every source row overwrites a
    ''' variable held outside the method, and after the loop it keeps the last row's article ID.
    ''' </summary>
    Public Sub SQL_InsDettagliDocIncluso(ByVal DSDettagli As DataSet, ByVal intIDDocIncluso As Integer, ByVal intIDTipoDocIncluso As Integer _
                                             , ByVal strDescrizioneDocIncluso As String, ByVal bitDuplicazioneDoc As Boolean)

        Dim i As Integer = 0 'riprendo il conteggio delle righe dell'elenco servizi

        Dim intIDRiga As Integer

        ' Only set for included-document types 1, 8, 6 and 5. For any other type it keeps the
        ' previous row's value, or 0 on the first row, because VB initialises integer locals to 0.
        Dim intIDDocumento As Integer
        Dim strNumeroDocumento As String


        Dim intNumColli As Integer
        Dim strCodArticolo As String
        Dim strCategoria As String = ""
        Dim strDescrizione As String
        Dim strSerialeLotto As String
        ' Read from the source only for types 1 and 8. Otherwise it stays False, or keeps the
        ' previous row's value. It decides the ScaricaMagazzino cell further down.
        Dim bitscaricaMAg As Boolean
        Dim dataScadLotto As String
        Dim dataProdLotto As String
        Dim strUM As String
        Dim intIDCodiceIva As Integer
        Dim sngAliquotaIva As Single
        Dim sngQuantità As Single
        Dim intListino As Integer
        Dim curPrezzoUnitario As Decimal
        Dim sngSconto1, sngSconto2, sngSconto3 As Single
        Dim curTotaleImponibile As Decimal
        Dim curTotaleImposta As Decimal
        Dim IDTipologiaArticolo As Integer
        Dim sngPrezzoAcquisto As Single
        Dim sngProvvigione As Single
        Dim bitRitAcconto As Boolean
        Dim intIDMagazzino As Integer
        Dim intIDCategorie As Integer
        Dim intIDTipoConto As Integer
        Dim intIDCentroDicosto As Integer
        Dim sngPercRicarico As Single
        Dim impTotaleRicavo As Decimal


        For ii As Integer = 0 To DSDettagli.Tables(0).Rows.Count - 1

            ' Nullable columns are checked for DBNull and fall back to 0, "" or False. Columns
            ' read without this check, such as CodiceArticolo, Descrizione, UnitàMisura,
            ' IDCodiceIva and the prices, must be non-NULL, or the implicit conversion throws.
            If DSDettagli.Tables(0).Rows(ii).Item("NumColli") Is System.DBNull.Value Then
                intNumColli = 0
            Else
                intNumColli = DSDettagli.Tables(0).Rows(ii).Item("NumColli")
            End If

            intIDRiga = DSDettagli.Tables(0).Rows(ii).Item("IDRiga")
            ' Which columns the source table carries depends on the included-document type. Only
            ' types 1 and 8 provide the Scarica flag.
            If intIDTipoDocIncluso = 1 Or intIDTipoDocIncluso = 8 Then
                intIDDocumento = DSDettagli.Tables(0).Rows(ii).Item("IDDocumento")
                bitscaricaMAg = DSDettagli.Tables(0).Rows(ii).Item("Scarica")
            ElseIf intIDTipoDocIncluso = 6 Then
                intIDDocumento = DSDettagli.Tables(0).Rows(ii).Item("IDDocumento")
            ElseIf intIDTipoDocIncluso = 5 Then
                intIDDocumento = DSDettagli.Tables(0).Rows(ii).Item("IDDocumento")
            End If

            strCodArticolo = DSDettagli.Tables(0).Rows(ii).Item("CodiceArticolo")
            If DSDettagli.Tables(0).Rows(ii).Item("Categoria") Is System.DBNull.Value Then
                strCategoria = ""
            Else
                strCategoria = DSDettagli.Tables(0).Rows(ii).Item("Categoria")
            End If
            strDescrizione = DSDettagli.Tables(0).Rows(ii).Item("Descrizione")

            If DSDettagli.Tables(0).Rows(ii).Item("IDarticolo") Is System.DBNull.Value Then
                intIDArticolo = 0
            Else
                intIDArticolo = DSDettagli.Tables(0).Rows(ii).Item("IDarticolo")
            End If
            strUM = DSDettagli.Tables(0).Rows(ii).Item("UnitàMisura")
            intIDCodiceIva = DSDettagli.Tables(0).Rows(ii).Item("IDCodiceIva")
            sngAliquotaIva = DSDettagli.Tables(0).Rows(ii).Item("AliquotaIVA")

            ' For types 4 and 5 the quantity is the amount still to be delivered
            ' (QtaDaConsegnare), not the full Quantità of the source line.
            If intIDTipoDocIncluso = 4 Or intIDTipoDocIncluso = 5 Then
                sngQuantità = DSDettagli.Tables(0).Rows(ii).Item("QtaDaConsegnare")
            Else
                sngQuantità = DSDettagli.Tables(0).Rows(ii).Item("Quantità")
            End If

            intListino = DSDettagli.Tables(0).Rows(ii).Item("Listino")

            curPrezzoUnitario = DSDettagli.Tables(0).Rows(ii).Item("PrezzoUnitario")
            sngSconto1 = DSDettagli.Tables(0).Rows(ii).Item("Sconto1")
            sngSconto2 = DSDettagli.Tables(0).Rows(ii).Item("Sconto2")
            sngSconto3 = DSDettagli.Tables(0).Rows(ii).Item("Sconto3")

            curTotaleImponibile = DSDettagli.Tables(0).Rows(ii).Item("TotaleImponibile")
            curTotaleImposta = DSDettagli.Tables(0).Rows(ii).Item("TotaleImposta")

            ''NUOVA GESTIONE SISTEMATA 9/2/2012
            sngPrezzoAcquisto = DSDettagli.Tables(0).Rows(ii).Item("PrezzoAcquisto")
            sngProvvigione = DSDettagli.Tables(0).Rows(ii).Item("Provvigione")
            If DSDettagli.Tables(0).Rows(ii).Item("CalcRitAcconto") Is System.DBNull.Value Then
                bitRitAcconto = False
            Else
                bitRitAcconto = DSDettagli.Tables(0).Rows(ii).Item("CalcRitAcconto")
            End If
            intIDMagazzino = DSDettagli.Tables(0).Rows(ii).Item("IDMagazzino")
            If DSDettagli.Tables(0).Rows(ii).Item("IDCategorie") Is System.DBNull.Value Then
                intIDCategorie = 0
            Else
                intIDCategorie = DSDettagli.Tables(0).Rows(ii).Item("IDCategorie")
            End If

            If DSDettagli.Tables(0).Rows(ii).Item("IDTipoConto") Is System.DBNull.Value Then
                intIDTipoConto = 0
            Else
                intIDTipoConto = DSDettagli.Tables(0).Rows(ii).Item("IDTipoConto")
            End If
            If DSDettagli.Tables(0).Rows(ii).Item("IDTipologiaArticolo") Is System.DBNull.Value Then
                IDTipologiaArticolo = 0
            Else
                IDTipologiaArticolo = DSDettagli.Tables(0).Rows(ii).Item("IDTipologiaArticolo")
            End If

            If DSDettagli.Tables(0).Rows(ii).Item("SerialeLotto") Is System.DBNull.Value Then
                strSerialeLotto = ""
            Else
                strSerialeLotto = DSDettagli.Tables(0).Rows(ii).Item("SerialeLotto")
            End If
            If DSDettagli.Tables(0).Rows(ii).Item("Scadenza") Is System.DBNull.Value Then
                ' Lot dates are kept as strings. A NULL becomes Nothing, so the grid cell is left
                ' empty rather than holding a default date.
                dataScadLotto = Nothing
            Else
                dataScadLotto = DSDettagli.Tables(0).Rows(ii).Item("Scadenza")
            End If
            If DSDettagli.Tables(0).Rows(ii).Item("DataProduzioneLotto") Is System.DBNull.Value Then
                dataProdLotto = Nothing
            Else
                dataProdLotto = DSDettagli.Tables(0).Rows(ii).Item("DataProduzioneLotto")
            End If

            If DSDettagli.Tables(0).Rows(ii).Item("IDCentroDicosto") Is System.DBNull.Value Then
                intIDCentroDicosto = 0
            Else
                intIDCentroDicosto = DSDettagli.Tables(0).Rows(ii).Item("IDCentroDicosto")
            End If
            ' The markup percentage is not copied from the source. It is looked up again for every
            ' row from the article and price list, and this happens even when intIDArticolo is 0.
            sngPercRicarico = Convert.ToSingle(Mod_FunzioniSQL.SQL_ricavaPercRic(intIDArticolo, intListino))

            If DSDettagli.Tables(0).Rows(ii).Item("TotImponibileRicavo") Is System.DBNull.Value Then
                impTotaleRicavo = 0
            Else
                impTotaleRicavo = DSDettagli.Tables(0).Rows(ii).Item("TotImponibileRicavo")
            End If

            ' Taking RowCount before Rows.Add makes i the index of the row about to be added. With
            ' 3 rows already in the grid, i = 3, Add makes 4 rows, and the new row sits at index
            ' 3. This overwrites the i = i + 1 from the previous pass.
            i = dgDettagli.RowCount

            dgDettagli.Rows.Add()
            ' The new grid row gets ID 0 instead of the source intIDRiga, so it is not tied to the
            ' source line's record.
            dgDettagli.Item(nCol_IDRiga, i).Value = 0
            dgDettagli.Item(nCol_IDDocumento, i).Value = intIDDocumento
            ' The document number shown is this form's own number: the trimmed txtNumDoc,
            ' txtNumerazAnno and cmbNr2 texts joined together. For example "12", "A" and "" give
            ' "12A". It is not the number of the included document.
            dgDettagli.Item(nCol_NumDoc, i).Value = Trim(txtNumDoc.Text) & Trim(txtNumerazAnno.Text) & Trim(cmbNr2.Text)
            dgDettagli.Item(nCol_CodArticolo, i).Value = strCodArticolo
            dgDettagli.Item(nCol_categoria, i).Value = strCategoria
            dgDettagli.Item(nCol_Descrizione, i).Value = strDescrizione
            dgDettagli.Item(nCol_UnitàM, i).Value = strUM
            dgDettagli.Item(nCol_Listino, i).Value = intListino

            ' Rows without an article get the disabled edit icon in col_ModArticolo.
            If intIDArticolo = 0 Then
                dgDettagli.Item("col_ModArticolo", i).Value = My.Resources.edita_InRigaDIsabled
            Else
                dgDettagli.Item("col_ModArticolo", i).Value = My.Resources.edita_InRiga
            End If

            ' Rows whose tipologia is 99 get blank VAT, price-list, price-history and cost-centre
            ' cells. All other rows get descriptive text for these cells from lookups, with
            ' "(Apri...)" appended to the VAT, price-list and cost-centre texts.
            If IDTipologiaArticolo <> 99 Then


                ' A VAT code of 0 shows a prompt asking the user to pick a rate, instead of a
                ' looked-up description.
                If intIDCodiceIva = 0 Then
                    dgDettagli.Item(nCol_AliquotaIVA, i).Value = "Selezionare Aliquota"
                Else
                    dgDettagli.Item(nCol_AliquotaIVA, i).Value = Mod_TabCodiciIva.SQL_RicavaDescrIva(intIDCodiceIva).ToString & "  (Apri...)"
                End If


                ' Price list 0 is shown as "Nessun Listino". Any other value is resolved to its
                ' name through RicavaNomeListino.
                If intListino = 0 Then
                    dgDettagli.Item(ncol_ModListino, i).Value = "Nessun Listino"
                Else
                    dgDettagli.Item(ncol_ModListino, i).Value = ModSQL_TabListiniDescrizione.RicavaNomeListino(intListino) & "  (Apri...)"
                End If

                ' Cost centre 0 shows a generic label. Otherwise the description is read from
                ' TabRifCodici by ID. The numeric ID is always stored in the hidden column below,
                ' whichever branch runs.
                If intIDCentroDicosto = 0 Then
                    dgDettagli.Item(ncol_CentroDiCosto, i).Value = "Centri di Costo  (Apri...)"
                Else
                    Dim strCentroDiCosto As String = Trim(cl.sqlScalar_str("SELECT Descrizione FROM TabRifCodici WHERE ID ='" & intIDCentroDicosto & "'"))
                    dgDettagli.Item(ncol_CentroDiCosto, i).Value = strCentroDiCosto & "  (Apri...)"
                End If
                dgDettagli.Item(ncol_IDCentroDiCosto, i).Value = intIDCentroDicosto


                ' Price history and warehouse location are filled only for real articles. The
                ' location comes from FiltraUbicazione using the article and the source line's
                ' warehouse.
                If intIDArticolo <> 0 Then
                    dgDettagli.Item(nCol_StoricoPrz, i).Value = "Storico Prezzi"
                    Dim strUbicazione As String = Mod_FunzioniSQL.FiltraUbicazione(intIDArticolo, intIDMagazzino)
                    dgDettagli.Item("colUbicazioneMag", i).Value = strUbicazione
                End If
            Else
                dgDettagli.Item(nCol_AliquotaIVA, i).Value = ""
                dgDettagli.Item(ncol_ModListino, i).Value = ""
                dgDettagli.Item(nCol_StoricoPrz, i).Value = ""
                dgDettagli.Item(ncol_CentroDiCosto, i).Value = ""
            End If

            dgDettagli.Item(ncol_NumColli, i).Value = intNumColli
            dgDettagli.Item(nCol_Quantità, i).Value = sngQuantità
            dgDettagli.Item(nCol_PrzUnit4dec, i).Value = curPrezzoUnitario
            ' The VAT-excluded price equals the unit price. The VAT-included price is computed
            ' from that unit price and the row's VAT code by CalcoloIVA.
            dgDettagli.Item(nCol_PrzIvaEscl, i).Value = curPrezzoUnitario
            dgDettagli.Item(ncol_PrzIvaIncl, i).Value = Modulo_IvaPredefinita.CalcoloIVA(curPrezzoUnitario, intIDCodiceIva)
            dgDettagli.Item(nCol_Sconto1, i).Value = sngSconto1
            dgDettagli.Item(nCol_Sconto2, i).Value = sngSconto2
            dgDettagli.Item(nCol_Sconto3, i).Value = sngSconto3
            dgDettagli.Item(nCol_TotImponibile, i).Value = curTotaleImponibile
            dgDettagli.Item(nCol_TotImposta, i).Value = curTotaleImposta
            dgDettagli.Item(nCol_IDarticolo, i).Value = intIDArticolo
            dgDettagli.Item(nCol_IDCodIva, i).Value = intIDCodiceIva
            ' The year is the form's current document year, not the year of the included document.
            dgDettagli.Item(nCol_Anno, i).Value = intAnnoDocumento
            dgDettagli.Item(nCol_IDCategorie, i).Value = intIDCategorie

            dgDettagli.Item(nCol_Provv, i).Value = sngProvvigione

            dgDettagli.Item(nCol_percentRic, i).Value = sngPercRicarico
            dgDettagli.Item(nCol_prezzoAcquisto, i).Value = sngPrezzoAcquisto

            'new  18/2/2015
            dgDettagli.Item(nCol_CalcRitAcconto, i).Value = bitRitAcconto
            dgDettagli.Item("colIDMagazzino", i).Value = intIDMagazzino
            dgDettagli.Item(nCol_IDTipoConto, i).Value = intIDTipoConto


            ' These two cells link the row to the included document. The duplication branch below
            ' resets both to 0.
            dgDettagli.Item(nCol_IDDocIncluso, i).Value = intIDDocIncluso
            dgDettagli.Item(nCol_IDTipoDocIncluso, i).Value = intIDTipoDocIncluso

            dgDettagli.Item("TotImponibileRicavo", i).Value = impTotaleRicavo


            ' Without duplication the warehouse flag is the inverse of the source's Scarica value:
            ' True becomes False and False becomes True. With duplication the flag is copied as it
            ' is, and the inclusion links are cleared so the copy points to no source document.
            If bitDuplicazioneDoc = False Then
                If bitscaricaMAg = True Then
                    dgDettagli.Item(nCol_ScaricaMagazzino, i).Value = False
                Else
                    dgDettagli.Item(nCol_ScaricaMagazzino, i).Value = True
                End If
            Else
                dgDettagli.Item(nCol_ScaricaMagazzino, i).Value = bitscaricaMAg
                dgDettagli.Item(nCol_IDDocIncluso, i).Value = 0
                dgDettagli.Item(nCol_IDTipoDocIncluso, i).Value = 0
            End If

            ' Cell formatting for lots and prices runs before the lot values and tipologia are
            ' written. CalcoliInDettagli runs last, so it sees every cell of the row already
            ' filled.
            FormattaCellaLottiEScadenze(i, IDTipologiaArticolo)
            FormattaCellaPrezziEImporti(i)

            dgDettagli.Item(ncol_SerialeLotto, i).Value = strSerialeLotto
            dgDettagli.Item(ncol_DataScadLotto, i).Value = dataScadLotto
            dgDettagli.Item(ncol_IDTipologiaArt, i).Value = IDTipologiaArticolo
            dgDettagli.Item(nCol_DataProdLotto, i).Value = dataProdLotto

            CalcoliInDettagli(i)
            i = i + 1

        Next
        ' Runs once after all rows are added, so the payment balance reflects the whole grid. It
        ' also runs when DSDettagli has no rows.
        RicalcolaSaldoPagamenti()

    End Sub

    ''' <summary>
    ''' DUPLICA I DATI DI SPEDIZIONE DAL DOCUMENTO PRECEDENTE
    ''' </summary>
    ''' <param name="intIDDocumento"></param>
    ''' <remarks></remarks>
    Public Sub DuplicaDatiSpedizione(ByVal intIDDocumento As Integer)
        ' Loads the TabDocumenti rows for intIDDocumento into a DataSet and copies their fields
        ' into this form's controls. Transport fields are copied only for document types 1, 2 and
        ' 14. Vehicle, work, damage and estimate fields are copied for every row, and a NULL
        ' clears the matching control.
        Dim iDoc As Integer
        Dim TipoDoc As Integer
        Dim campo As String
        campo = "SELECT * FROM TabDocumenti WHERE IDDocumento = '" & intIDDocumento & "'"
        Dim ds As New DataSet
        Using cn As New SqlConnection(strConnServer())
            Dim da As New SqlDataAdapter(campo, cn)
            cn.Open()
            da.Fill(ds, "TabDocumenti")
            cn.Close()
        End Using

        For iDoc = 0 To ds.Tables(0).Rows.Count - 1
            TipoDoc = ds.Tables(0).Rows(iDoc).Item("TipoDocumento")
            ' Only document types 1, 2 and 14 carry transport data to copy. For other types the
            ' transport controls keep their current contents.
            If TipoDoc = 1 Or TipoDoc = 2 Or TipoDoc = 14 Then
                If ds.Tables(0).Rows(iDoc).Item("OraTrasporto") Is System.DBNull.Value Then
                    txtOraTrasporto.Text = Nothing
                Else
                    txtOraTrasporto.Text = ds.Tables(0).Rows(iDoc).Item("OraTrasporto")
                End If
                ' These transport fields are assigned without a DBNull check, so they must be
                ' non-NULL in the source document, or the conversion to String throws.
                cmbAMezzo.Text = ds.Tables(0).Rows(iDoc).Item("SpedizioneMezzo")
                cmbCausale.Text = ds.Tables(0).Rows(iDoc).Item("CausaleTrasporto")
                cmbPorto.Text = ds.Tables(0).Rows(iDoc).Item("Porto")
                ' When a transport-sheet record exists for the document, the carrier data is
                ' loaded by CaricaDatiInskTrasporto. Otherwise only the Vettore text stored on the
                ' document itself is copied.
                If ModSQL_AggDocumenti.SQL_verEsistIDDocInTAb_SkTrasporto(intIDDocumento) Then
                    CaricaDatiInskTrasporto(intIDDocumento)
                Else
                    txtVettore.Text = ds.Tables(0).Rows(iDoc).Item("Vettore")
                End If
                cmbAspetto.Text = ds.Tables(0).Rows(iDoc).Item("ColliAspetto")
                txtNumColli.Text = ds.Tables(0).Rows(iDoc).Item("ColliNum")
                txtPeso.Text = ds.Tables(0).Rows(iDoc).Item("Peso")
                ' A NULL transport date leaves dteInizioTrasporto unchanged, because the empty If
                ' branch skips the assignment.
                If ds.Tables(0).Rows(iDoc).Item("DataTrasporto") Is System.DBNull.Value Then
                Else
                    dteInizioTrasporto.Text = ds.Tables(0).Rows(iDoc).Item("DataTrasporto")
                End If
            End If
            ' Vehicle and work fields are copied whatever the document type. Each NULL column
            ' blanks its control, so no stale value from the current form remains.
            If ds.Tables(0).Rows(iDoc).Item("IDVeicoloCliente") Is System.DBNull.Value Then
                txtIDVeicoloCliente.Text = Nothing
            Else
                txtIDVeicoloCliente.Text = ds.Tables(0).Rows(iDoc).Item("IDVeicoloCliente")
            End If

            If ds.Tables(0).Rows(iDoc).Item("Marca") Is System.DBNull.Value Then
                cmbMarca.Text = Nothing
            Else
                cmbMarca.Text = ds.Tables(0).Rows(iDoc).Item("Marca")
            End If

            If ds.Tables(0).Rows(iDoc).Item("ModelloAutomezzo") Is System.DBNull.Value Then
                txtModelloAuto.Text = Nothing
            Else
                txtModelloAuto.Text = ds.Tables(0).Rows(iDoc).Item("ModelloAutomezzo")
            End If

            If ds.Tables(0).Rows(iDoc).Item("Targa") Is System.DBNull.Value Then
                txtTarga.Text = Nothing
            Else
                txtTarga.Text = ds.Tables(0).Rows(iDoc).Item("Targa")
            End If

            If ds.Tables(0).Rows(iDoc).Item("KmPercorsi") Is System.DBNull.Value Then
                txtKMPercorsi.Text = Nothing
            Else
                txtKMPercorsi.Text = ds.Tables(0).Rows(iDoc).Item("KmPercorsi")
            End If

            If ds.Tables(0).Rows(iDoc).Item("Telaio") Is System.DBNull.Value Then
                txtTelaio.Text = Nothing
            Else
                txtTelaio.Text = ds.Tables(0).Rows(iDoc).Item("Telaio")
            End If

            If ds.Tables(0).Rows(iDoc).Item("DescrizioneLavori") Is System.DBNull.Value Then
                txtDescrizioneLavori.Text = Nothing
            Else
                txtDescrizioneLavori.Text = ds.Tables(0).Rows(iDoc).Item("DescrizioneLavori")
            End If

            If ds.Tables(0).Rows(iDoc).Item("Segnalazioni") Is System.DBNull.Value Then
                txtSegnalazioni.Text = Nothing
            Else
                txtSegnalazioni.Text = ds.Tables(0).Rows(iDoc).Item("Segnalazioni")
            End If

            If ds.Tables(0).Rows(iDoc).Item("ListaDanni") Is System.DBNull.Value Then
                txtListaDanni.Text = Nothing
            Else
                txtListaDanni.Text = ds.Tables(0).Rows(iDoc).Item("ListaDanni")
            End If

            If ds.Tables(0).Rows(iDoc).Item("SpesaPreventivo") Is System.DBNull.Value Then
                txtPreventivoSpesa.Text = Nothing
            Else
                txtPreventivoSpesa.Text = ds.Tables(0).Rows(iDoc).Item("SpesaPreventivo")
            End If

        Next
    End Sub

    ''' <summary>
    ''' Flips the clicked menu item's check mark, then flips the visibility of the column that
    ''' matches the item's text. The check mark and the column are toggled separately, so they stay
    ''' in step only if they start in step. An item whose text matches no Case only changes its
    ''' check mark.
    ''' </summary>
    Private Sub ContextMenuVisColonne_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs)

        If CType(e.ClickedItem, ToolStripMenuItem).Checked = True Then
            CType(e.ClickedItem, ToolStripMenuItem).Checked = False
        Else
            CType(e.ClickedItem, ToolStripMenuItem).Checked = True
        End If


        ' ToolStripItem.ToString returns the item's Text, so each Case must match the menu caption
        ' exactly, including spaces and dots.
        Select Case e.ClickedItem.ToString

            Case "Listini"
                If dgDettagli.Columns("ModListino").Visible Then
                    dgDettagli.Columns("ModListino").Visible = False
                Else
                    dgDettagli.Columns("ModListino").Visible = True
                End If
            Case "Sconto 2"
                If dgDettagli.Columns("Sconto2").Visible Then
                    dgDettagli.Columns("Sconto2").Visible = False
                Else
                    dgDettagli.Columns("Sconto2").Visible = True
                End If
            Case "Sconto 3"
                If dgDettagli.Columns("Sconto3").Visible Then
                    dgDettagli.Columns("Sconto3").Visible = False
                Else
                    dgDettagli.Columns("Sconto3").Visible = True
                End If

            Case "Prz Acquisto"
                If dgDettagli.Columns("prezzoAcquisto").Visible Then
                    dgDettagli.Columns("prezzoAcquisto").Visible = False
                Else
                    dgDettagli.Columns("prezzoAcquisto").Visible = True
                End If

            Case "Tot. Imponibile"
                If dgDettagli.Columns("TotaleImponibile").Visible Then
                    dgDettagli.Columns("TotaleImponibile").Visible = False
                Else
                    dgDettagli.Columns("TotaleImponibile").Visible = True
                End If

            Case "Tot. Imposta"
                If dgDettagli.Columns("TotaleImposta").Visible Then
                    dgDettagli.Columns("TotaleImposta").Visible = False
                Else
                    dgDettagli.Columns("TotaleImposta").Visible = True
                End If
            ' One menu item controls both Colore and Taglia. Colore's visibility decides the new
            ' state of both columns, so Taglia follows Colore even if the two had drifted apart.
            Case "Taglie e Colori"
                If dgDettagli.Columns("Colore").Visible Then
                    dgDettagli.Columns("Colore").Visible = False
                    dgDettagli.Columns("Taglia").Visible = False
                Else
                    dgDettagli.Columns("Colore").Visible = True
                    dgDettagli.Columns("Taglia").Visible = True
                End If
        End Select

    End Sub


    ''' <summary>
    ''' Works only after a customer is chosen. It takes the document ID from txtIDDoc, using 0 when
    ''' the box is empty, and looks up the tariff code for the plate in txtTarga. It then opens the
    ''' service list as "Ricavo" for this form, passing that tariff code.
    ''' </summary>
    Private Sub btnInsServizi_Click(sender As Object, e As EventArgs) Handles btnInsServizi.Click
        If VerificaInserimentoNominativo() = True Then

            Dim intIDDoc As Integer
            If Len2(txtIDDoc.Text) = 0 Then
                intIDDoc = 0
            Else
                ' Convert.ToInt32 throws if txtIDDoc holds non-numeric text.
                intIDDoc = Convert.ToInt32(txtIDDoc.Text) 'NON CREARE VARIABILI GLOBALI ALTRIMENTI DARA PROBLEMI SE APRO CONTEMPORANEAMENTE 2 FORM
            End If

            Dim strTarga As String = txtTarga.Text
            ' The plate is passed as a parameter. If no vehicle matches, ExecuteScalar returns
            ' Nothing, and Convert.ToString turns that (or a DBNull value) into an empty string,
            ' so sValue is never Nothing.
            Dim sQ As String = "SELECT CodTariffa FROM TabVeicoli_SchedaCliente WHERE Targa= @Targa"
            Dim sValue As String
            Using cnTarga As New SqlConnection(strConnServer())
                Using cmdTarga As New SqlCommand(sQ, cnTarga)
                    cmdTarga.Parameters.AddWithValue("@Targa", strTarga)
                    cnTarga.Open()
                    sValue = Convert.ToString(cmdTarga.ExecuteScalar())
                End Using
            End Using
            AperturaForm.visElencoServizi(Me, intIDDoc, intTipoDocumento, "Ricavo", Me.Name, DataDocumento, sValue)
        End If
    End Sub

    ''' <summary>
    ''' QUANDO RECUPERO I DATI PER DUPLICARE IL DOCUMENTO, IN POCHI CASI CI POSSONO ESSERE DA PARTE DEL CLIENTE DEI PAGAMENTI CON SPESE 
    ''' </summary>
    Public Sub InserisciPagamentiPredefinitiAutom()
        ' Adds the default payment instalments only when Registra is True, a payment method is
        ' chosen and the grid has at least one row. The balance is recalculated after the
        ' instalments are inserted, so it includes them.
        If Registra = True Then
            If Len2(cmbPagamento.Text) <> 0 Then
                If dgDettagli.RowCount <> 0 Then
                    InserisciRateInCollection(False, False)
                    RicalcolaSaldoPagamenti()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the country picker for cmbNazione_D. intElementoSel is reset to 0 first, so a
    ''' selection left over from an earlier picker is not taken as a new choice. If it is still 0
    ''' after visStati, the previous text is restored. Any exception is caught and ignored, and the
    ''' combo keeps whatever text it had.
    ''' </summary>
    Private Sub btnNazioneD_Click(sender As Object, e As EventArgs) Handles btnNazioneD.Click
        Dim myEx1 As Exception
        Try
            intElementoSel = 0
            Dim NazioneCliente As String = Trim(cmbNazione_D.Text)

            AperturaForm.visStati()
            ' For an Integer, Nothing equals 0, so both tests check the same thing: no country was
            ' picked.
            If intElementoSel = 0 Or intElementoSel = Nothing Then
                cmbNazione_D.Text = NazioneCliente
                Exit Sub
            End If

            ' The picked IDStato is turned into its country description, which replaces the combo
            ' text.
            Dim NazCliente As String = Trim(ModSQL_Tab_CodiciISOStati.SQL_DescrizioneInTab_CodiciISOStati("WHERE IDStato = '" & intElementoSel & "'"))
            cmbNazione_D.Text = NazCliente
        Catch myEx1
        End Try

    End Sub

    ''' <summary>
    ''' Same flow as btnNazioneD_Click, applied to the second destination combo, cmbNazione_D2.
    ''' </summary>
    Private Sub btnNazioneD2_Click(sender As Object, e As EventArgs) Handles btnNazioneD2.Click
        Dim myEx1 As Exception
        Try
            intElementoSel = 0
            Dim NazioneDestinazione As String = Trim(cmbNazione_D2.Text)

            AperturaForm.visStati()
            If intElementoSel = 0 Or intElementoSel = Nothing Then
                cmbNazione_D2.Text = NazioneDestinazione
                Exit Sub
            End If

            Dim NazDestinazione As String = Trim(ModSQL_Tab_CodiciISOStati.SQL_DescrizioneInTab_CodiciISOStati("WHERE IDStato = '" & intElementoSel & "'"))
            cmbNazione_D2.Text = NazDestinazione
        Catch myEx1
        End Try

    End Sub

    ''' <summary>
    ''' The GotFocus and LostFocus pairs mark the focused country combo with yellow and return it to
    ''' white when focus leaves.
    ''' </summary>
    Private Sub cmbNazione_D_GotFocus(sender As Object, e As EventArgs) Handles cmbNazione_D.GotFocus
        YellowColor(cmbNazione_D)

    End Sub

    Private Sub cmbNazione_D_LostFocus(sender As Object, e As EventArgs) Handles cmbNazione_D.LostFocus
        WhiteColor(cmbNazione_D)

    End Sub

    Private Sub cmbNazione_D2_GotFocus(sender As Object, e As EventArgs) Handles cmbNazione_D2.GotFocus
        YellowColor(cmbNazione_D2)

    End Sub

    Private Sub cmbNazione_D2_LostFocus(sender As Object, e As EventArgs) Handles cmbNazione_D2.LostFocus
        WhiteColor(cmbNazione_D2)

    End Sub

    ''' <summary>
    ''' An empty ID or the text "0" both count as no customer selected. The user sees an
    ''' auto-closing warning and the method returns False, and btnInsServizi_Click checks this
    ''' before opening the services list.
    ''' </summary>
    Public Function VerificaInserimentoNominativo() As Boolean
        If Len2(txtIDAnagrafica.Text) = 0 Or txtIDAnagrafica.Text = "0" Then
            MessageBoxAutoClose.Show("Selezionare un Nominativo dall'Archivio!", "attenzione")
            Return False
        Else
            Return True
        End If
    End Function


End Class
