Imports System.Data.SqlClient

Partial Public Class VBTouch_Screen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to False when SQLVIsualizzaDocumento loads a saved document, at the same moment the
    ''' register button's caption becomes "Modifica".
    ''' </summary>
    Public Registra As Boolean
    ''' <summary>
    ''' SQLVIsualizzaDocumento has a parameter with this same name, which hides this field inside
    ''' that method, so loading a document never changes it.
    ''' </summary>
    Private intIDFattura As Integer
    ''' <summary>
    ''' Used as the document type when filtering instalments and included documents, and written
    ''' into every instalment row. Loading a document never assigns it, so it must already hold the
    ''' right type before SQLVIsualizzaDocumento runs.
    ''' </summary>
    Private intTipoDocumento As Integer
    ''' <summary>
    ''' Taken from the document's IDAnagrafica, or 0 for a generic customer. A nonzero value selects
    ''' the customer's own price list; 0 selects the counter's default list.
    ''' </summary>
    Private intIDCliente As Integer
    ''' <summary>
    ''' Shown beside the document number as "/" followed by the year, so a year value of N reads
    ''' "/N".
    ''' </summary>
    Private intAnnoDocumento As Integer
    Private DataDocumento As Date

    Friend WithEvents txtTelaio As System.Windows.Forms.TextBox
    Friend WithEvents cmbMarca As System.Windows.Forms.ComboBox
    Friend WithEvents txtModelloAuto As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Loads one saved document by id and copies its fields from TabDocumenti into the form's
    ''' controls. The steps follow a fixed order: the customer first, because the id found there
    ''' picks the price list, then numbering, totals, recipient and payment mode. Next the
    ''' instalment grid is filled through FiltraPagamentiCliente, followed by paid status, bank,
    ''' flags and vehicle. Last come the price mode, the detail lines, cell formatting and the
    ''' included documents, which all run after the row's flags are set. Everything runs inside the
    ''' read loop, once for each matching row.
    ''' </summary>
    Public Sub SQLVIsualizzaDocumento(intIDFattura As Integer)
        Dim rst As SqlDataReader
        Dim cmd As SqlCommand
        Dim str As String
        Dim intIDPagamentoFiltro As Integer
        Dim intNumeroDoc As Integer
        Dim strNumeroDoc2 As String
        Dim intIDBanca As Integer
        Dim dtDataDocumento As Date
        Dim decTotaleSpeseVive As Decimal
        Dim decAliqIVASpesa As Decimal
        Dim decAcconto As Decimal

        ' The caption and Registra change before the query runs. An id that matches no row changes
        ' only these two and leaves every other control as it was.
        btnRegistra.Text = "Modifica"
        Registra = False
        str = "SELECT * " _
            & "FROM TabDocumenti " _
            & "WHERE IDDocumento = @IDDocumento"
        cmd = cl._command_for_SqlDataReader(str)
        cmd.Parameters.AddWithValue("@IDDocumento", intIDFattura)
        ' CloseConnection means the underlying connection is closed when this reader is closed.
        rst = cmd.ExecuteReader(CommandBehavior.CloseConnection)
        Try
        ' The whole load, grids included, runs again for each row returned for this IDDocumento.
        While rst.Read()
            '---carico qui per ogni record
            txtIDFattura.Text = intIDFattura

            'Intestazione Servito da
            If rst("IDAnagrafica") Is System.DBNull.Value OrElse rst("IDAnagrafica") = 0 Then
                'per i clienti generici
                intIDCliente = 0
                ' Reached when IDAnagrafica is DBNull or 0. OrElse skips the numeric comparison
                ' once the DBNull test succeeds. The customer id becomes 0, which later selects
                ' the default counter price list.
                ImpostaXClienteGenerico()
            Else
                intIDCliente = rst("IDAnagrafica")
                ' The customer caption is trimmed; the recipient block below reads the same column
                ' again.
                txtCliente.Text = Trim(rst("RagSociale_Nominativo"))
            End If
            ' Shows "0" for a generic customer.
            txtIDCliente.Text = intIDCliente

            'LISTINO
            'listino in base al cliente selezionato (o Cliente non definito)
            If intIDCliente <> 0 Then
                'listino cliente alternativo
                cmbListino.SelectedValue = ModSQL_TabListiniDescrizione.ListinoCliente(intIDCliente)
            Else
                'listino pubblico: base + ivato
                Dim intIDPredefinito As Integer
                ' A generic customer gets the price list id that Mod_creaFileCfgVB gives for the
                ' counter, so different stations can show different lists for the same document.
                intIDPredefinito = Mod_creaFileCfgVB._ListinoPredefCasseVBanco()
                cmbListino.SelectedValue = intIDPredefinito
            End If
            'NUMERAZIONE
            intNumeroDoc = rst("NumeroDocumento")
            ' The number is shown as stored. The secondary part and the year are added separately,
            ' giving the form number, then NumSec, then "/year".
            txtNumDoc.Text = rst("NumeroDocumento")
            If rst("NumSec") Is System.DBNull.Value Then
                ' A missing NumSec becomes Nothing, which leaves the label with empty text.
                strNumeroDoc2 = Nothing
            Else
                strNumeroDoc2 = Trim(rst("NumSec"))
            End If
            cmbNr2.Text = strNumeroDoc2
            intAnnoDocumento = rst("AnnoDocumento")
            ' The concatenation holds no spaces, so Trim leaves the "/year" text unchanged.
            txtNumerazAnno.Text = Trim("/" & Convert.ToString(intAnnoDocumento))
            ' The date goes through its string form. The picker parses that text back using the
            ' current culture.
            DataDoc.Text = CStr(rst("DataDocumento"))
            dtDataDocumento = CDate(rst("DataDocumento"))

            'Utente
            If rst("IDUtente") Is System.DBNull.Value OrElse rst("IDUtente") = 0 Then
                ' A missing or zero user id is stored as 0.
                intIDUtente = 0
            Else
                intIDUtente = rst("IDUtente")
            End If

            'Totali documento
            lblTotIvato.Text = FormatNumber(rst("TotaleIvato"), ModSQL_TabParametri.SQL_intNumDecTotDoc)

            ' Every total uses the same decimal count from
            ' ModSQL_TabParametri.SQL_intNumDecTotDoc. With 2 decimals, 1234.5 becomes "1,234.50"
            ' or "1.234,50" depending on the regional settings.
            txtTotImponibile.Text = FormatNumber(rst("TotaleImponibile"), ModSQL_TabParametri.SQL_intNumDecTotDoc)
            txtTotIVA.Text = FormatNumber(rst("TotaleIVA"), ModSQL_TabParametri.SQL_intNumDecTotDoc)
            txtContante.Text = FormatNumber(rst("Contante"), ModSQL_TabParametri.SQL_intNumDecTotDoc)
            txtResto.Text = FormatNumber(rst("Resto"), ModSQL_TabParametri.SQL_intNumDecTotDoc)

            'totale netto spesa
            If (rst("PrezzoSpesa") Is System.DBNull.Value OrElse VerificaLunghezzaNulla.Len2(rst("PrezzoSpesa")) = 0) = False Then
                ' Spending, VAT rate, discount and advance all use the same guard. The condition
                ' is False only when Len2 reports a nonzero length and the value is not DBNull, so
                ' a blank or missing amount leaves the local at its default of 0.
                decTotaleSpeseVive = rst("PrezzoSpesa")
            End If
            'importo iva spesa
            If (rst("AliqIVASpesa") Is System.DBNull.Value OrElse VerificaLunghezzaNulla.Len2(rst("AliqIVASpesa")) = 0) = False Then
                decAliqIVASpesa = rst("AliqIVASpesa")
            End If
            'sconto
            If (rst("Sconto") Is System.DBNull.Value OrElse VerificaLunghezzaNulla.Len2(rst("Sconto")) = 0) = True Then
                ' A blank or null discount still shows a formatted zero, such as "0.00" with 2
                ' decimals.
                lblScontoTot.Text = FormatNumber(0, ModSQL_TabParametri.SQL_intNumDecTotDoc)
            Else
                lblScontoTot.Text = FormatNumber(rst("Sconto"), ModSQL_TabParametri.SQL_intNumDecTotDoc)
            End If

            'Intestazione Destinatario
            txtRagSoc_D.Text = Trim(rst("RagSociale_Nominativo"))
            ' The recipient block comes from the address columns stored on the document row
            ' itself, not from a separate customer lookup.
            txtIndirizzo_D.Text = Trim(rst("Indirizzo"))
            txtCittà_D.Text = Trim(rst("Città"))
            txtProvincia_D.Text = Trim(rst("Provincia"))
            txtCap_D.Text = Trim(rst("Cap"))
            cmbNazione_D.Text = Trim(rst("Nazione"))
            txtPIVA_D.Text = Trim(rst("Piva"))
            txtCF_D.Text = Trim(rst("CodiceFiscale"))

            'modalità pagamento
            If rst("IDModPagamento") Is System.DBNull.Value OrElse rst("IDModPagamento") = 0 Then
                ' With no payment mode, the combo is cleared and the filter id stays 0.
                cmbPagamento.Text = Nothing
                intIDPagamentoFiltro = 0
            Else
                intIDPagamentoFiltro = rst("IDModPagamento")
                ' SelectedValue picks the combo item whose value is this id. The instalment grid
                ' is then reloaded for this document and intTipoDocumento.
                cmbPagamento.SelectedValue = intIDPagamentoFiltro
            End If

            'filtro sotto le rate di pagamento del documento selezionato
            FiltraPagamentiCliente(intIDFattura, intTipoDocumento)

            'acconto 
            If (rst("Acconto") Is System.DBNull.Value OrElse VerificaLunghezzaNulla.Len2(rst("Acconto")) = 0) = False Then
                ' Read with the same guard as the spending and discount values, so a blank advance
                ' stays 0.
                decAcconto = rst("Acconto")
            End If

            'carico label documenti saldati '---carico nuovi labels SALDATO-RESIDUO 
            txtSaldato.Text = FormatNumber(rst("TotaleSaldato"), ModSQL_TabParametri.SQL_intNumDecTotDoc)
            ' The paid and remaining amounts come straight from the document row's TotaleSaldato
            ' and TotaleSaldoResiduo columns; they are not summed from the instalment grid.
            txtDaSaldare.Text = FormatNumber(rst("TotaleSaldoResiduo"), ModSQL_TabParametri.SQL_intNumDecTotDoc)
            ' The payment total repeats TotaleIvato, the same value shown in lblTotIvato.
            txtTotImportoPagamento.Text = FormatNumber(rst("TotaleIvato"), ModSQL_TabParametri.SQL_intNumDecTotDoc)
            '---carico label SALDATO-RESIDUO 


            Dim boolStatoSaldoDoc As Boolean = CBool(rst("Pagato"))
            ' Stays empty when DataSaldoDoc is null, which leaves the masked box empty.
            Dim strDataSaldoDoc As String
            If rst("DataSaldoDoc") IsNot System.DBNull.Value Then
                strDataSaldoDoc = CStr(rst("DataSaldoDoc"))
            Else
                strDataSaldoDoc = ""
            End If

            'carico opzione documento saldato e data opzione documento saldato
            If boolStatoSaldoDoc = True Then
                ' Paid: the checkbox is ticked, the panel turns green and the date-edit link
                ' appears.
                opzDocSaldato.Checked = True
                panInfoPagDoc.BackColor = Color.LightGreen
                txtDataSaldoDoc.Text = strDataSaldoDoc
                linkModDataSaldoDoc.Visible = True
            Else
                opzDocSaldato.Checked = False
                panInfoPagDoc.BackColor = Color.Salmon
                ' The paid date is copied in both branches, so an unpaid document still shows any
                ' date stored in DataSaldoDoc.
                txtDataSaldoDoc.Text = strDataSaldoDoc
                linkModDataSaldoDoc.Visible = False
            End If

            'id_BancaAziendale
            If rst("IDBanca") Is System.DBNull.Value Then
                ' A null IDBanca falls back to BancaPredefinitaAzienda; otherwise the stored bank
                ' id goes to DatiBancaPerIDBanca.
                BancaPredefinitaAzienda()
            Else
                intIDBanca = rst("IDBanca")
                DatiBancaPerIDBanca(intIDBanca)
            End If

            'scontrino emesso fiscalmente
            If rst("ScontrinoEmesso") Is System.DBNull.Value Then
                ' A null receipt flag is treated as not issued.
                opzScontrinoOK.Checked = False
            Else
                opzScontrinoOK.Checked = rst("ScontrinoEmesso")
            End If

            'documento con prezzi IVATI-scontrino fiscale
            If rst("DocConPrzIvati") Is System.DBNull.Value Then
                ' A null flag is treated as prices without VAT.
                opzInsPrzIvato.Checked = False
            Else
                opzInsPrzIvato.Checked = rst("DocConPrzIvati")
            End If

            'carico veicolo cliente
            If rst("IDVeicoloCliente") IsNot System.DBNull.Value Then
                ' Each vehicle field is cleared when its column is null, so values from a
                ' previously loaded document never remain.
                Me.txtIDVeicoloCliente.Text = CStr(rst("IDVeicoloCliente"))
            Else
                Me.txtIDVeicoloCliente.Text = Nothing
            End If
            If rst("Marca") IsNot System.DBNull.Value Then
                Me.cmbMarca.Text = CStr(rst("Marca"))
            Else
                Me.cmbMarca.Text = Nothing
            End If
            If rst("ModelloAutomezzo") IsNot System.DBNull.Value Then
                Me.txtModelloAuto.Text = CStr(rst("ModelloAutomezzo"))
            Else
                Me.txtModelloAuto.Text = Nothing
            End If
            If rst("Targa") IsNot System.DBNull.Value Then
                Me.txtTarga.Text = CStr(rst("Targa"))
            Else
                Me.txtTarga.Text = Nothing
            End If
            If rst("KmPercorsi") IsNot System.DBNull.Value Then
                Me.txtKMPercorsi.Text = CStr(rst("KmPercorsi"))
            Else
                Me.txtKMPercorsi.Text = Nothing
            End If
            If rst("Telaio") IsNot System.DBNull.Value Then
                Me.txtTelaio.Text = CStr(rst("Telaio"))
            Else
                Me.txtTelaio.Text = Nothing
            End If
            ' Runs after opzInsPrzIvato has been set from this row. After it come the detail
            ' lines, a final pass that formats the amount cells over the loaded detail, and the
            ' included-documents filter, all for the same id.
            SelezionaIvatoNonIvato()

            'carico il dettaglio del documento
            SQLvisDettDocCaricato(intIDFattura)

            'formato unico finale
            FormattaDGCelleImporto()

            'filtra i documenti inclusi sotto la griglia
            FiltraDocInclusi(intIDFattura, intTipoDocumento)
        End While
        Finally
            rst.Close()
        End Try
        ' Runs once after the loop, even when no row matched.
        Me.ResumeLayout()
    End Sub


    ''' <summary>
    ''' Rebuilds the instalment grid for one document. It passes a filter on document id and type to
    ''' ModSQL_TabPagamenti.SQL_DSTabPagamenti and copies each row of the first returned table into
    ''' a new grid row, replacing null optional values with defaults.
    ''' </summary>
    Sub FiltraPagamentiCliente(intIDDoc As Integer,
                               intTipoDoc As Integer)
        Dim rst As DataSet
        Dim strSQL As String
        Dim strKeysOrdina As String

        ' Clearing first means repeated loads never pile up rows, and an empty result leaves an
        ' empty grid.
        dgRatePagamenti.Rows.Clear()

        ' Both values are embedded as quoted literals. For example, id 15 and type 3 give " AND
        ' IDDocumento = '15' AND TipoDocumento = '3'".
        strKeysOrdina = " AND IDDocumento = '" & intIDDoc & "' " _
            & "AND TipoDocumento = '" & intTipoDoc & "'"
        strSQL = Nothing
        rst = ModSQL_TabPagamenti.SQL_DSTabPagamenti(strKeysOrdina, strSQL)

        'per ogni ROW mi carico la datagridview sotto
        Dim intI As Integer
        Dim intIDPagamento As Integer
        Dim intIDModPagamento As Integer
        Dim strDataScadenza As String
        Dim decImportoRata As Decimal
        Dim strDescrizionePagamento As String
        Dim strTipoPagamento As String
        Dim boolPagato As Boolean
        Dim boolEntrata As Boolean
        Dim boolUscita As Boolean
        Dim boolAcconto As Boolean
        Dim strDescrizioneDoc As String
        Dim strNumDoc As String
        Dim decImportoDoc As Decimal
        Dim intIDAnagrafica As Integer
        Dim strRagSoc As String
        Dim strDataFattura As String
        Dim IDFornitore As Integer
        Dim strAccreditoIn As String
        Dim strDataPagamento As String
        Dim intTipoConto As Integer
        Dim boolBloccato As Boolean
        Dim decImportoSaldato As Decimal
        Dim decImportoResiduo As Decimal
        Dim strNote As String
        Dim strDescrizioneBancaAzienda As String
        Dim strDescrizioneBancaNominativo As String
        Dim intIDBancaNominativo As Integer
        Dim intIDBancaAzienda As Integer
        Dim boolAssegnoIncassato As Boolean
        Dim strDataVersAssegni As String
        Dim boolRibaEmessa As Boolean


        ' Only Tables(0) is read; zero rows adds nothing to the grid.
        For intI = 0 To rst.Tables(0).Rows.Count - 1
            ' These columns are converted with no DBNull test, so every row must hold a value in
            ' each. A null raises a cast error and stops the fill, leaving the rows added so far
            ' in place.
            intIDPagamento = rst.Tables(0).Rows(intI)("IDPagamento")
            intIDModPagamento = rst.Tables(0).Rows(intI)("IDModPagamento")
            strDataScadenza = rst.Tables(0).Rows(intI)("DataScadenzaRata")
            decImportoRata = rst.Tables(0).Rows(intI)("ImportoRata")
            strDescrizionePagamento = rst.Tables(0).Rows(intI)("DescrizionePagamento")
            boolPagato = rst.Tables(0).Rows(intI)("Saldato")
            boolEntrata = rst.Tables(0).Rows(intI)("Entrata")
            boolUscita = rst.Tables(0).Rows(intI)("Uscita")
            If rst.Tables(0).Rows(intI)("Acconto") IsNot System.DBNull.Value Then
                boolAcconto = rst.Tables(0).Rows(intI)("Acconto")
            End If

            strDescrizioneDoc = rst.Tables(0).Rows(intI)("DescrizioneDoc")
            strNumDoc = rst.Tables(0).Rows(intI)("NumeroDocumento")
            decImportoDoc = rst.Tables(0).Rows(intI)("ImportoDocumento")
            intIDAnagrafica = rst.Tables(0).Rows(intI)("IDAnagrafica")
            strRagSoc = rst.Tables(0).Rows(intI)("RagSociale_Nominativo")
            strDataFattura = rst.Tables(0).Rows(intI)("DataFattura")
            ' Optional text columns default to "", optional bank ids to 0 and optional flags to
            ' False, so every cell gets a typed value.
            If rst.Tables(0).Rows(intI)("AccreditoIn") Is System.DBNull.Value Then
                strAccreditoIn = ""
            Else
                strAccreditoIn = rst.Tables(0).Rows(intI)("AccreditoIn")
            End If
            If rst.Tables(0).Rows(intI)("DataPagamento") Is System.DBNull.Value Then
                strDataPagamento = ""
            Else
                strDataPagamento = rst.Tables(0).Rows(intI)("DataPagamento")
            End If
            intTipoConto = rst.Tables(0).Rows(intI)("IDTipoConto")
            boolBloccato = rst.Tables(0).Rows(intI)("Bloccato")
            decImportoSaldato = rst.Tables(0).Rows(intI)("ImportoSaldato")
            decImportoResiduo = rst.Tables(0).Rows(intI)("ImportoResiduo")
            If rst.Tables(0).Rows(intI)("IDBancaNominativo") Is System.DBNull.Value Then
                intIDBancaNominativo = 0
            Else
                intIDBancaNominativo = rst.Tables(0).Rows(intI)("IDBancaNominativo")
            End If
            If rst.Tables(0).Rows(intI)("IDBancaAzienda") Is System.DBNull.Value Then
                intIDBancaAzienda = 0
            Else
                intIDBancaAzienda = rst.Tables(0).Rows(intI)("IDBancaAzienda")
            End If
            If rst.Tables(0).Rows(intI)("DescrBancaAzienda") Is System.DBNull.Value Then
                strDescrizioneBancaAzienda = ""
            Else
                strDescrizioneBancaAzienda = rst.Tables(0).Rows(intI)("DescrBancaAzienda")
            End If
            If rst.Tables(0).Rows(intI)("DescrbancaNominativo") Is System.DBNull.Value Then
                strDescrizioneBancaNominativo = ""
            Else
                strDescrizioneBancaNominativo = rst.Tables(0).Rows(intI)("DescrbancaNominativo")
            End If
            If rst.Tables(0).Rows(intI)("Note") Is System.DBNull.Value Then
                strNote = ""
            Else
                strNote = rst.Tables(0).Rows(intI)("Note")
            End If
            If rst.Tables(0).Rows(intI)("TipoPagamento") Is System.DBNull.Value Then
                strTipoPagamento = ""
            Else
                strTipoPagamento = rst.Tables(0).Rows(intI)("TipoPagamento")
            End If

            If rst.Tables(0).Rows(intI)("AssegnoIncassato") Is System.DBNull.Value Then
                boolAssegnoIncassato = False
            Else
                boolAssegnoIncassato = rst.Tables(0).Rows(intI)("AssegnoIncassato")
            End If
            If rst.Tables(0).Rows(intI)("DataVersamentoAssegno") Is System.DBNull.Value Then
                strDataVersAssegni = ""
            Else
                strDataVersAssegni = rst.Tables(0).Rows(intI)("DataVersamentoAssegno")
            End If
            If rst.Tables(0).Rows(intI)("RibaEmessa") Is System.DBNull.Value Then
                boolRibaEmessa = False
            Else
                boolRibaEmessa = rst.Tables(0).Rows(intI)("RibaEmessa")
            End If


            ' The row count is read before Add and used as the new row's index. With 2 rows
            ' already present, the cells below are written to row 2.
            Dim IntRowIndex As Integer = 0
            IntRowIndex = dgRatePagamenti.RowCount
            Me.dgRatePagamenti.Rows.Add()
            Me.dgRatePagamenti.Item("dgIDPagamento", IntRowIndex).Value = intIDPagamento
            ' The document id comes from the method's argument, not from the dataset row.
            Me.dgRatePagamenti.Item("dgIDDocumento", IntRowIndex).Value = intIDDoc
            Me.dgRatePagamenti.Item("dgIDModPagamento", IntRowIndex).Value = intIDModPagamento

            Me.dgRatePagamenti.Item("dgDataRata", IntRowIndex).Value = strDataScadenza
            Me.dgRatePagamenti.Item("dgImportoRata", IntRowIndex).Value = decImportoRata
            Me.dgRatePagamenti.Item("dgDescrizionePagamento", IntRowIndex).Value = strDescrizionePagamento

            Me.dgRatePagamenti.Item("dgSaldato", IntRowIndex).Value = boolPagato
            Me.dgRatePagamenti.Item("dgEntrata", IntRowIndex).Value = boolEntrata
            Me.dgRatePagamenti.Item("dgUscita", IntRowIndex).Value = boolUscita

            ' Filled from the form field intTipoDocumento, not from the intTipoDoc argument. The
            ' two are equal when called from SQLVIsualizzaDocumento.
            Me.dgRatePagamenti.Item("dgTipoDocumento", IntRowIndex).Value = intTipoDocumento
            Me.dgRatePagamenti.Item("dgDescrizioneDoc", IntRowIndex).Value = strDescrizioneDoc
            Me.dgRatePagamenti.Item("dgNumeroDocumento", IntRowIndex).Value = strNumDoc
            Me.dgRatePagamenti.Item("dgImportoDocumento", IntRowIndex).Value = decImportoDoc
            Me.dgRatePagamenti.Item("dgIDAnagrafica", IntRowIndex).Value = intIDAnagrafica
            Me.dgRatePagamenti.Item("dgIDFornitore", IntRowIndex).Value = IDFornitore
            Me.dgRatePagamenti.Item("dgRagSociale", IntRowIndex).Value = strRagSoc

            Me.dgRatePagamenti.Item("dgDataFattura", IntRowIndex).Value = strDataFattura
            Me.dgRatePagamenti.Item("dgAccreditoInConto", IntRowIndex).Value = strAccreditoIn
            Me.dgRatePagamenti.Item("dgDataPagamento", IntRowIndex).Value = strDataPagamento
            ' Takes the row's IDTipoConto value.
            Me.dgRatePagamenti.Item("dgTipoConto", IntRowIndex).Value = intTipoConto
            Me.dgRatePagamenti.Item("dgBloccato", IntRowIndex).Value = boolBloccato

            Me.dgRatePagamenti.Item("dgImportoSaldato", IntRowIndex).Value = decImportoSaldato
            Me.dgRatePagamenti.Item("dgImportoResiduo", IntRowIndex).Value = decImportoResiduo
            Me.dgRatePagamenti.Item("dgIDBancaNominativo", IntRowIndex).Value = intIDBancaNominativo
            Me.dgRatePagamenti.Item("dgIDBancaAzienda", IntRowIndex).Value = intIDBancaAzienda
            Me.dgRatePagamenti.Item("dgDescrBancaAzienda", IntRowIndex).Value = strDescrizioneBancaAzienda

            Me.dgRatePagamenti.Item("dgDescrbancaNominativo", IntRowIndex).Value = strDescrizioneBancaNominativo
            Me.dgRatePagamenti.Item("dgNote", IntRowIndex).Value = strNote
            Me.dgRatePagamenti.Item("dgTipoPagamento", IntRowIndex).Value = strTipoPagamento

            ' The check-box columns receive Boolean values, so a null in the source shows as
            ' unticked.
            Me.dgRatePagamenti.Item("ColAssegnoIncassato", IntRowIndex).Value = boolAssegnoIncassato
            Me.dgRatePagamenti.Item("ColDataVersAssegni", IntRowIndex).Value = strDataVersAssegni
            Me.dgRatePagamenti.Item("colRibaEmessa", IntRowIndex).Value = boolRibaEmessa

            IntRowIndex = IntRowIndex + 1
        Next

    End Sub


End Class
