Imports System.Data.SqlClient
Imports ClosedXML
Imports System.IO

Partial Public Class Form_FattCaricoMagazzino
    Inherits Form

    '***********************************************************
    '***PULSCI CAMPI
    '***********************************************************
    Public Sub PulisciCampi()

        ' The discount selector goes back to its first entry, so every new document starts from
        ' the same discount mode.
        cmbSelSconto.SelectedIndex = 0

        '13/01/2023
        bitAvviaFiltro = False
        ' Money totals use SQL_intNumDecTotDoc decimals, while several payment and cost boxes
        ' further down are reset with a fixed 2 or 1 decimals.
        txtTotImportoRate.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        lblNotaRate.Text = Nothing

        ' Whether purchase prices are updated from this document is not hard-coded; the default
        ' comes from _bitImpostaPrzAcqAutomatic() each time the form is cleared.
        opzAggPrzForn.Checked = _bitImpostaPrzAcqAutomatic()

        '14/01/2023
        cmbCentriDiCosto.Text = Nothing

        opzMovimentaMagazzino.Checked = True

        lblMsgBarcode.Visible = False


        ' An ID of zero marks the form as holding no saved document, unlike
        ' SQLVIsualizzaDocumento, which stores the loaded document's ID here and in txtIDFattura.
        intIDFattura = 0

        ' 19/02/2026: reset date originali in memoria per evitare
        ' che una ricerca/visualizzazione successiva tenti UPDATE
        ' senza DataDocumento reale (causa originale del problema)
        _dataRegistrazioneOriginale = Nothing
        _dataDocumentoFornitoreOriginale = Nothing
        txtIDFattura.Text = intIDFattura


        txtIDFornitore.Text = 0

        txtNomInModifica.Text = Nothing

        txtNumFatt.Text = Nothing

        txtNumDoc.Text = Nothing
        cmbNr2.Text = Nothing

        ' 07/02/2026: Inizializza con la data odierna ricavata da DataNow()
        DataDocumento = DataNow.Date
        ' Both date pickers start from the same value, today's date without its time part, and the
        ' document year below is taken from it, so all three agree on a new document.
        dteDataRegDoc.Text = DataDocumento
        ' 12/09/2023
        dteDataFattura.Text = DataDocumento


        '&&&&&&&&&&&&&&&&&& 26/03/2018
        intAnnoDocumento = DbInteger(DataDocumento.Year)
        '07/01/2018
        txtCodArticolo.Text = Nothing
        txtCodMultiplo.Text = Nothing
        txtBarcode.Text = Nothing
        txtDescrArticolo.Text = Nothing

        ' Quantity defaults to 1 so that a line can be added straight after entering an article.
        txtQta.Text = "1"

        txtPrezzo.Text = Nothing

        ' Clearing the detail grid and zeroing the three totals go together: a new document has no
        ' lines and therefore nothing to total.
        dgDettagli.Rows.Clear()


        txtTotImponibile.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        txtTotIVA.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        txtTotIvato.Text = FormatNumber(0, SQL_intNumDecTotDoc)


        '07/09/2022
        txtIDTipologiaSoggetto.Text = Nothing
        txtTipoContatto.Text = Nothing
        txtRagSoc_D.Text = Nothing

        txtIndirizzo_D.Text = Nothing

        txtCittà_D.Text = Nothing

        txtProvincia_D.Text = Nothing

        txtCap_D.Text = Nothing
        txtPIVA_D.Text = Nothing

        txtCF_D.Text = Nothing

        ' The country starts as the trimmed description that the ISO states table holds for code
        ' IT, not as the literal code.
        Dim strCodIsoIT As String = Trim(SQL_DescrizioneInTab_CodiciISOStati("WHERE CodISO = 'IT'"))
        cmbNazione_D.Text = strCodIsoIT


        txtLibero1.Text = Nothing
        txtLibero2.Text = Nothing
        txtLibero3.Text = Nothing

        txtSpesa.Text = Nothing

        ' The accessory cost VAT rate and amount restart at zero, so no tax is computed on a cost
        ' until one is entered.
        txtAliqIvaSpesa.Text = FormatNumber(0, 2)

        txtImportoSpese.Text = FormatNumber(0, 2)

        '06/03/2021
        txtScontoTot.Text = FormatNumber(0, 1)


        txtNoteGeneriche.Text = Nothing
        cmbNotePieDiPagina.Text = Nothing


        'Pagamenti
        cmbPagamento.Text = Nothing

        txtAcconto.Text = Nothing


        ' Paid and outstanding amounts both restart at zero, and the unpaid state is shown with
        ' the salmon panel and a hidden link to change the payment date, matching the not-paid
        ' branch of SQLVIsualizzaDocumento.
        txtSaldato.Text = FormatNumber(0, 2)
        txtDaSaldare.Text = FormatNumber(0, 2)

        '12/05/2023
        txtTotImportoPagamento.Text = FormatNumber(0, 2)

        txtDataSaldoDoc.Text = ""
        opzDocSaldato.Checked = False


        panInfoPagDoc.BackColor = Color.Salmon

        linkModDataSaldoDoc.Visible = False

        dgRatePagamenti.Rows.Clear()

        '23/12/2023
        lblTotQta.Text = "Tot. Qtà: " & FormatNumber(0, SQL_intNumDecQta)

        '06/06/2024
        dbPagNotaAccredito.DataSource = Nothing
        '06/06/2024
        lblREsiduoDare.Text = FormatNumber(0, 2)


        dgDocInclusi.Rows.Clear()

        lnkAggiornaDatiIntestatario.Visible = False

        dgDocInclusi.Rows.Clear()

        '********************************
        'PULISCO LA DATAGRID FILE ALLEGATI
        dgFileAllegati.Rows.Clear()
        '********************************
        '********************************

        'PULISCO PICBOX E VISUALIZZATORE PDF
        PictureBox1.Visible = False

        WebBrowser1.Visible = True
        WebBrowser1.Navigate("")

        '*******************************************
        'BANCHE => 29/05/2025
        '*******************************************

        BancaPredefinitaAzienda()

        ' 19/02/2026: riabilita le handler event che erano disabilitate
        ' durante il reset con bitAvviaFiltro = False
        bitAvviaFiltro = True

        ' Only the label prefix is kept here; SQLVIsualizzaDocumento replaces the whole text with
        ' the result of RecuperaNomeUtenteDoc.
        lblUtente.Text = "Documento salvato da:"

    End Sub


    '********************************************
    '* VISUALIZZA DOCUMENTO
    '********************************************
    Public Sub SQLVIsualizzaDocumento(ByVal intIDFattura As Integer)

        ' The button caption and Registra = False switch the form from new-document mode to edit
        ' mode for the document being loaded.
        btnRegistra.Text = "Modifica"

        Registra = False

        ' The parameter shadows the form field of the same name, so Me. is needed to store the
        ' loaded ID in the field; the rest of this method uses the parameter.
        Me.intIDFattura = intIDFattura

        'Mostro il nominativo in modifica
        txtNomInModifica.Visible = True

        Dim strSQLDoc As String

        strSQLDoc = "SELECT * " & _
                    "FROM TabDocumenti " & _
                    "WHERE IDDocumento = " & intIDFattura


        txtIDFattura.Text = intIDFattura

        ' CloseConnection ties the connection's lifetime to the reader, and the reader is only
        ' closed at the end of the method, so the connection stays open while every helper call
        ' below runs.
        Dim reader As SqlDataReader = cl._command_for_SqlDataReader(strSQLDoc).ExecuteReader(CommandBehavior.CloseConnection)
        Try

        Dim intNumDoc As Integer
        Dim decSpesa As Decimal
        Dim decAliqIVASpesa As Decimal

        Dim strNumSec As String
        Dim intBanca As Integer
        Dim intIDPagamento As Integer


        ' Each row returned for the ID fills the form. If no row matches, the loop never runs and
        ' the form keeps its earlier field values, while the credit-note, address check and user
        ' steps after the loop still run.
        While reader.Read()

            ' OrElse checks for DBNull before the comparison with 0, so a null supplier falls into
            ' the zero branch with no conversion error.
            If reader("IDAnagrafica") Is DBNull.Value OrElse reader("IDAnagrafica") = 0 Then
                intIDFornitore = 0
                txtNomInModifica.Text = Nothing
            Else

                intIDFornitore = Trim(reader("IDAnagrafica"))
                txtNomInModifica.Text = Trim(reader("RagSociale_Nominativo"))


            End If

            txtIDFornitore.Text = intIDFornitore

            intNumDoc = Trim(reader("NumeroDocumento"))
            txtNumDoc.Text = reader("NumeroDocumento")

            '*********************************************************
            '*********************************************************
            '*********************************************************
            '08/11/2023
            If reader("NumSec") Is System.DBNull.Value Then
                ' A missing secondary number leaves the second-number box empty, not showing a
                ' null value.
                strNumSec = Nothing
            Else
                strNumSec = Trim(reader("NumSec"))

            End If

            cmbNr2.Text = strNumSec
            '*********************************************************
            '*********************************************************
            '*********************************************************

            ' 02/02/2026: Conversione centralizzata con ToNullableDate + ImpostaDateTimePickerSicura.
            ' Evita problemi su DB come PostgreSQL che restituiscono Date senza ora, causando errore
            '      "DateTimePicker assegnato a un valore dateTime non compreso nell'intervallo MinDate-MaxDate"
            '      quando la data aveva una parte temporale fuori range.
            _dataRegistrazioneOriginale = ToNullableDate(ReaderValue(reader, "DataDocumento"))

            If _dataRegistrazioneOriginale.HasValue Then
                ' Valore valido letto dal DB: aggiorna UI + variabile globale + variabile modulo.
                ImpostaDateTimePickerSicura(dteDataRegDoc, _dataRegistrazioneOriginale.Value)
                DataDocumento = _dataRegistrazioneOriginale.Value.Date
                intAnnoDocumento = _dataRegistrazioneOriginale.Value.Year
            Else
                ' DB ha AnnoDocumento ma non DataDocumento: deriva l'anno, NON tocca UI né variabile globale,
                ' così qualunque successivo UPDATE fallirà con errore chiaro invece di salvare una data sbagliata.
                intAnnoDocumento = DbInteger(ReaderValue(reader, "AnnoDocumento"))
            End If

            ' DataFattFornitore: data del documento del fornitore;
            ' conversione difensiva anche per questo campo.
            _dataDocumentoFornitoreOriginale = ToNullableDate(ReaderValue(reader, "DataFattFornitore"))
            ' When the supplier's document date is null, dteDataFattura is not touched and keeps
            ' whatever it showed before this load.
            If _dataDocumentoFornitoreOriginale.HasValue Then
                ImpostaDateTimePickerSicura(dteDataFattura, _dataDocumentoFornitoreOriginale.Value)
            End If

            If reader("NumFattFornitore") IsNot DBNull.Value Then
                txtNumFatt.Text = Trim(reader("NumFattFornitore"))
            End If


            '26/03/2018
            '*****************************************************************
            '*****************************************************************
            If reader("IDUtente") Is DBNull.Value OrElse reader("IDUtente") = 0 Then
                intIDUtente = 0

            Else
                intIDUtente = reader("IDUtente")
            End If

            txtTotIvato.Text = FormatNumber(reader("TotaleIvato"), SQL_intNumDecTotDoc)

            txtTotImponibile.Text = FormatNumber(reader("TotaleImponibile"), SQL_intNumDecTotDoc)

            txtTotIVA.Text = FormatNumber(reader("TotaleIVA"), SQL_intNumDecTotDoc)

            ' 20/08/2025
            ' Spesa accessoria
            '***********************************************************************
            If reader("DescrizioneSpesa") Is DBNull.Value OrElse Len2(reader("DescrizioneSpesa")) = 0 Then
                txtSpesa.Text = Nothing
            Else
                txtSpesa.Text = reader("DescrizioneSpesa")
            End If

            If reader("PrezzoSpesa") Is DBNull.Value OrElse Len2(reader("PrezzoSpesa")) = 0 Then
                decSpesa = 0
            Else
                decSpesa = reader("PrezzoSpesa")
            End If


            If reader("AliqIVASpesa") Is DBNull.Value OrElse Len2(reader("AliqIVASpesa")) = 0 Then
                decAliqIVASpesa = 0
            Else
                decAliqIVASpesa = reader("AliqIVASpesa")
            End If

            If reader("IDSpesaDoc") Is DBNull.Value OrElse reader("IDSpesaDoc") = 0 Then
                txtIdSpesa.Text = 0
            Else
                txtIdSpesa.Text = reader("IDSpesaDoc")
            End If
            '***********************************************************************


            Dim decTotSpesaIva As Decimal = DbDecimal(decSpesa * decAliqIVASpesa / 100)


            ' The flag is lowered only while the cost and discount boxes are written and is raised
            ' again straight after, so these programmatic changes happen while it reads False.
            bitAvviaFiltro = False

            '06/03/2021
            '*********************************************************
            txtAliqIvaSpesa.Text = FormatNumber(decAliqIVASpesa, SQL_intNumDecTotDoc)

            txtImportoSpese.Text = FormatNumber(decSpesa, SQL_intNumDecTotDoc)

            txtImpostaSpesa.Text = FormatNumber(decTotSpesaIva, SQL_intNumDecTotDoc)

            'TOTALE SCONTO
            '*********************************************************
            If reader("Sconto") Is DBNull.Value OrElse Len2(reader("Sconto")) = 0 Then

                txtScontoTot.Text = FormatNumber(0, SQL_intNumDecTotDoc)
            Else
                txtScontoTot.Text = FormatNumber(reader("Sconto"), SQL_intNumDecTotDoc)
            End If

            bitAvviaFiltro = True


            ' The two note fields are converted with ToString, so a null value shows as empty
            ' text.
            txtNoteGeneriche.Text = reader("NoteGeneriche").ToString
            cmbNotePieDiPagina.Text = reader("NotePieDiPagina").ToString

            'Pagamenti
            If reader("IDModPagamento") Is DBNull.Value OrElse reader("IDModPagamento") = 0 Then
                cmbPagamento.Text = Nothing
                intIDPagamento = 0
            Else
                intIDPagamento = reader("IDModPagamento")
                cmbPagamento.SelectedValue = intIDPagamento
            End If


            'FILTRO PAGAMENTI FORNITORE
            FiltraPagamentiAlFornitore(intIDFattura, intTipoDocumento)

            '23/06/2024
            Dim decAcconto As Decimal

            '11/06/2024
            If reader("Acconto") Is DBNull.Value OrElse Len2(reader("Acconto")) = 0 Then
                decAcconto = 0
            Else
                decAcconto = reader("Acconto")
            End If

            ' Acconto is shown with two decimals, and an empty or null value shows as 0.
            txtAcconto.Text = FormatNumber(decAcconto, 2)


            txtSaldato.Text = FormatNumber(reader("TotaleSaldato"), 2)

            txtDaSaldare.Text = FormatNumber(reader("TotaleSaldoResiduo"), 2)

            '12/05/2023
            txtTotImportoPagamento.Text = FormatNumber(reader("NettoAPagare"), SQL_intNumDecTotDoc)

            ' The Pagato bit decides the whole payment-state display below: checkbox, panel
            ' colour, and whether the link to change the payment date is shown. The payment date
            ' is written to txtDataSaldoDoc in both cases.
            Dim bitDocSaldato As Boolean = reader("Pagato")

            'DataSaldoDoc
            Dim strDataSaldoDoc As String

            'Vado ad estrarre la data di saldo del documento
            If reader("DataSaldoDoc") Is DBNull.Value Then

                strDataSaldoDoc = ""

            Else

                strDataSaldoDoc = reader("DataSaldoDoc")

            End If


            'In base al valore del bit, imposto il colore
            If bitDocSaldato = True Then

                opzDocSaldato.Checked = True

                panInfoPagDoc.BackColor = Color.LightGreen

                'Mostro la data di saldo
                txtDataSaldoDoc.Text = strDataSaldoDoc

                linkModDataSaldoDoc.Visible = True

            Else

                opzDocSaldato.Checked = False

                panInfoPagDoc.BackColor = Color.Salmon

                txtDataSaldoDoc.Text = strDataSaldoDoc

                linkModDataSaldoDoc.Visible = False

            End If

            '08/03/2019
            'CENTRI DI COSTO ************************************************
            If reader("IDCentroDiCosto") Is DBNull.Value Then
                cmbCentriDiCosto.Text = Nothing
            Else
                ' The cost-centre ID is converted to Int32 before it is used as SelectedValue; a
                ' null ID empties the combo.
                cmbCentriDiCosto.SelectedValue = Convert.ToInt32(reader("IDCentroDiCosto"))
            End If
            '19/01/2024
            'BANCHE => in questo caso mostra la banca predefinita di EvraLix
            ' salvata nella fattura di Carico
            'CONTO CORRENTE ************************************************

            If reader("IDBanca") Is DBNull.Value Then
                ' With no bank stored on the document, the company's default bank is shown;
                ' otherwise the stored bank's data is loaded by its ID.
                BancaPredefinitaAzienda()
            Else
                intBanca = reader("IDBanca")
                DatiBancaPerIDBanca(intBanca)

            End If
            'FINE BANCHE
            '*****************************************************

            txtLibero1.Text = reader("Libero1").ToString
            txtLibero2.Text = reader("Libero2").ToString
            txtLibero3.Text = reader("Libero3").ToString

            '25/01/2023
            '21/02/2023
            '******************************************************
            'PREZZI CON IVA OD IVA ESCLUSA
            '******************************************************
            If reader("DocConPrzIvati") Is DBNull.Value Then
                opzInsPrzIvato.Checked = False
            Else
                ' A null value counts as prices without VAT. SelezionaIvatoNonIvato is called only
                ' after this checkbox is set, so it works on the loaded document's setting.
                opzInsPrzIvato.Checked = reader("DocConPrzIvati")
            End If

            '21/02/2023
            SelezionaIvatoNonIvato()

            '**************************************************
            ' CARICO DETTAGLI ITEMS + FORMATTAZIONI SPECIALI
            '**************************************************
            SQLvisDettDocCaricato(intIDFattura)

            FormattaDGCelleLottiEScadenze()


            '18/01/2024
            FormattaDGCelleImporto()

            '****************************************************************************
            'TAB COMUNE A TUTTI I DOCUMENTI DI RICERCA 
            'DOCUMENTI INCLUSI
            '****************************************************************************
            FiltraDocInclusi(intIDFattura, intTipoDocumento)


            ' 29/03/2024
            ' Verifica differenze degli indirizzi rispetto all'Anagrafica
            '*************************************************************
            Dim dsDatiAnagraficiFornitori As DataSet = SQL_DSAnagrafica("AND IDAnagrafica = " & intIDFornitore)
            For i = 0 To dsDatiAnagraficiFornitori.Tables(0).Rows.Count - 1


                txtIDTipologiaSoggetto.Text = dsDatiAnagraficiFornitori.Tables(0).Rows(i)("IDTipologia").ToString
                txtTipoContatto.Text = dsDatiAnagraficiFornitori.Tables(0).Rows(i)("TipoContatto").ToString

                txtRagSoc_D.Text = dsDatiAnagraficiFornitori.Tables(0).Rows(i)("DescrizioneNominativo").ToString
                txtIndirizzo_D.Text = dsDatiAnagraficiFornitori.Tables(0).Rows(i)("Indirizzo").ToString
                txtCittà_D.Text = dsDatiAnagraficiFornitori.Tables(0).Rows(i)("Città").ToString
                txtProvincia_D.Text = dsDatiAnagraficiFornitori.Tables(0).Rows(i)("Provincia").ToString
                txtCap_D.Text = dsDatiAnagraficiFornitori.Tables(0).Rows(i)("Cap").ToString
                cmbNazione_D.Text = dsDatiAnagraficiFornitori.Tables(0).Rows(i)("Nazione").ToString
                txtPIVA_D.Text = dsDatiAnagraficiFornitori.Tables(0).Rows(i)("Piva").ToString
                txtCF_D.Text = dsDatiAnagraficiFornitori.Tables(0).Rows(i)("CodiceFiscale").ToString

            Next i

            '08/10/2025 FILE ALLEGATI "specifici" SE COLLEGATO AL MODULO INVENTARIO
            '*************************************************************************
            Tab_FileAllegati()
        End While


        '*********************************************************
        'ELENCO PAGAMENTI DELLA NOTA ACCREDITO
        Dim intIDDocAccreditoCollegato As Integer

        ' The linked credit note is the document whose payment details list this invoice as an
        ' included document. This lookup runs after the reader loop.
        intIDDocAccreditoCollegato = cl._sqlScalar_int("SELECT IDDocumento FROM TabRegFatturaPagamenti_Dettaglio WHERE IDDocIncluso = " & intIDFattura, Nothing)

        Dim strDescrDocNC As String = cl.sqlScalar_str("SELECT DescrizioneDoc FROM TabDocumenti " & _
                                                            "WHERE IDDocumento = " & intIDDocAccreditoCollegato)

        ' The credit note's description names it in the payment label.
        lblAccredito.Text = "Dati pagamento: " & strDescrDocNC

        Dim ds_NC As DataSet = New DataSet
        Dim dt_NC_Pag As DataTable = New DataTable


        ' All payment rows of that credit note are fetched and named TabPagamenti before being
        ' bound.
        dt_NC_Pag = cl._DataTable("SELECT * FROM TabPagamenti WHERE IDDocumento = " & intIDDocAccreditoCollegato)


        dt_NC_Pag.TableName = "TabPagamenti"
        ' With automatic columns off, the grid shows only its designer-defined columns, filled
        ' from matching table columns.
        dbPagNotaAccredito.AutoGenerateColumns = False
        dbPagNotaAccredito.DataSource = dt_NC_Pag

        ' The credit-note balance is recalculated only after the grid is bound to that note's
        ' payments.
        RicalcoloSaldoPagamentiNC()

        '************************************************
        ' VERIFICA DIFFERENZE DELL'INDIRIZZO
        '************************************************
        If DatiAnagraficaModificati(intIDFornitore) = True Then

            pan_AggiornaDatiAnagrafici.Visible = True

            Timer1.Start()
        Else
            pan_AggiornaDatiAnagrafici.Visible = False

        End If
        '************************************************


        lblUtente.Text = RecuperaNomeUtenteDoc(intIDFattura)


        Finally
        ' Closing the reader also closes its connection, because of CloseConnection.
        reader.Close()
        End Try


    End Sub

End Class
