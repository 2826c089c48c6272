' Loads one document from TabDocumenti by its id and fills the intervention form with it: header,
' customer and price list, totals, withholding tax, expenses, notes, recipient, vehicle, job,
' transport, payment and bank data. The id is stored in intIDDocumento first, because the helpers
' called inside the read loop and at its end use it. Those helpers load the detail rows, included
' documents and attachments for the same id. The year, date and customer id are also kept in form
' fields (intAnnoDocumento, DataDocumento, intIDCliente) for later use. Only after the reader is
' closed does the form compare the stored customer data with the registry and filter the open
' items.
Imports System.Data.SqlClient

Partial Public Class FormSkIntervento
    Inherits System.Windows.Forms.Form

    'identificativo del disco: suffisso delle colonne di selezione/inserimento in ARTICOLI
    Private strCodHD As String = GetHddID()
    Private Col_seleziona As String
    'visibilità della colonna Giacenza letta dalla configurazione della scheda intervento
    Private bitMostraGiacenza As Boolean
    'righe per il calcolo del peso (UM, Peso, Qta), ricreate da CreaDataTableCalcoloPeso
    Dim DSCalcolaPeso As New DataSet
    Dim DTCalcolaPeso As New DataTable
    'sconti del cliente sull'articolo, impostati dalla scheda articolo (Form_Articoli) prima dell'inserimento
    Public valSc1Vend As Single
    Public valSc2Vend As Single
    Public valSc3Vend As Single
    '1 = documento aperto per la fattura elettronica: la numerazione segue NumFattPA
    Public DocFattElettronica As Integer

    ''' <summary>
    ''' carica dal database e visualizza nel form la scheda intervento indicata
    ''' </summary>
    Public Sub SQLVIsualizzaDocumento(intIDDoc As Integer)
        ' Kept as Decimal so the expense tax can be computed from them a few lines below.
        Dim decSpese, decAliqIVASpese As Decimal
        ' Assigned only when the IDBanca column holds a value.
        Dim intIDBanca As Integer

        ' il documento esiste già: il pulsante passa in modifica
        btnRegistra.Text = "Modifica"
        ' With Registra False, the row-deletion handler rebalances payments through
        ' RicalcolaSaldoPagamenti instead of rebuilding the instalments.
        Registra = False

        ' Set before the query because CaricaDatiInskTrasporto, SQLvisDettDocCaricato,
        ' FiltraDocInclusi and the under-stock order dialog all read this id.
        intIDDocumento = intIDDoc
        txtNomInModifica.Visible = True
        txtIDDoc.Text = intIDDocumento

        ' If no row matches, the loop body never runs and the controls keep their old values,
        ' although the button, id and name fields above have already changed.
        Dim sql As String = "SELECT * FROM TabDocumenti WHERE IDDocumento = " & intIDDocumento.ToString
        Dim sqlCmd = cl._command_for_SqlDataReader(sql)
        ' With CloseConnection, closing the reader after the loop also closes the command's
        ' connection.
        Dim myReader As SqlDataReader = sqlCmd.ExecuteReader(CommandBehavior.CloseConnection)
        ' Each row read refills every control and runs the detail and attachment loaders once
        ' more.
        While myReader.Read

            '---- intestatario
            If myReader.Item("IDAnagrafica") Is DBNull.Value OrElse myReader.Item("IDAnagrafica") = 0 Then
                ' A missing or zero customer id also selects price list 1 and skips the registry
                ' comparison after the loop.
                intIDCliente = 0
                txtNomInModifica.Text = Nothing
            Else
                ' Trim turns the number into text, and the assignment converts it back to Integer.
                intIDCliente = Trim(myReader.Item("IDAnagrafica"))
                txtNomInModifica.Text = Trim(myReader.Item("RagSociale_Nominativo").ToString)
            End If
            txtIDAnagrafica.Text = intIDCliente

            '---- listino del cliente, altrimenti il listino 1
            If intIDCliente <> 0 AndAlso ModSQL_TabListiniDescrizione.ListinoCliente(intIDCliente) <> 0 Then
                ' ListinoCliente is queried twice. Example: it returns 3, so list 3 is selected;
                ' if it returns 0, the Else branch selects list 1.
                cmbListino.SelectedValue = ModSQL_TabListiniDescrizione.ListinoCliente(intIDCliente)
            Else
                cmbListino.SelectedValue = 1
            End If

            '---- numerazione e data
            txtNumDoc.Text = myReader.Item("NumeroDocumento")
            ' ToString turns a null column into an empty string before Trim.
            txtRifOrdineCliente.Text = Trim(myReader.Item("RifOrdine").ToString)
            If myReader.Item("NumSec") Is DBNull.Value Then
                cmbNr2.Text = Nothing
            Else
                cmbNr2.Text = Trim(myReader.Item("NumSec"))
            End If
            ' Shown as a slash followed by the year in txtNumerazAnno.
            intAnnoDocumento = myReader.Item("AnnoDocumento")
            txtNumerazAnno.Text = Trim("/" & Convert.ToString(intAnnoDocumento))

            ' A null document date falls back to today's date from DataNow.
            Dim DataDocNullable = ToNullableDate(myReader.Item("DataDocumento"))
            If DataDocNullable.HasValue Then
                DataDoc.Value = DataDocNullable.Value.Date
            Else
                DataDoc.Value = DataNow().Date
            End If
            ' Copied from the picker after the fallback, so this field always holds a date.
            DataDocumento = DataDoc.Value.Date

            '---- iva sospesa / per cassa
            opzIvaSospesa.Checked = DbBoolean(myReader.Item("IvaSospesa"))
            ' The split-payment label follows the suspended-VAT flag only.
            opzIvaPerCassa.Checked = DbBoolean(myReader.Item("IvaPerCassa"))
            lblSplitPayment.Visible = opzIvaSospesa.Checked

            '---- totali
            txtTotIvato.Text = FormatNumber(DbDecimal(myReader.Item("TotaleIvato")), SQL_intNumDecTotDoc)
            txtTotImponibile.Text = FormatNumber(DbDecimal(myReader.Item("TotaleImponibile")), SQL_intNumDecTotDoc)
            txtTotIVA.Text = FormatNumber(DbDecimal(myReader.Item("TotaleIVA")), SQL_intNumDecTotDoc)
            txtNettoAPagare.Text = FormatNumber(DbDecimal(myReader.Item("NettoAPagare")), SQL_intNumDecTotDoc)

            ' A null or zero cost centre clears the combo text instead of setting SelectedValue.
            If myReader.Item("IDCentroDiCosto") Is DBNull.Value OrElse myReader.Item("IDCentroDiCosto") = 0 Then
                cmbCentriDiCosto.Text = Nothing
            Else
                cmbCentriDiCosto.SelectedValue = Convert.ToInt32(myReader.Item("IDCentroDiCosto"))
            End If

            txtTotVenduto.Text = FormatNumber(DbDecimal(myReader.Item("TotaleVenduto")), SQL_intNumDecTotDoc)
            txtTotCosto.Text = FormatNumber(DbDecimal(myReader.Item("TotaleCosto")), SQL_intNumDecTotDoc)
            txtTotRicavo.Text = FormatNumber(DbDecimal(myReader.Item("TotaleRicavo")), SQL_intNumDecTotDoc)
            ' The margin percentage always uses 2 decimals, whatever SQL_intNumDecTotDoc is.
            txtTotPercRIcavo.Text = FormatNumber(DbDecimal(myReader.Item("PercRicavo")), 2) & "%"

            '---- ritenuta d'acconto
            If DbDecimal(myReader.Item("percRitAcconto")) = 0 Then
                ' A zero percentage means no withholding: the fields are disabled, the amount
                ' shows as zero and the share of the taxable amount is preset to 100.
                opzRitenutaAcconto.Checked = False
                opzRitenutaAcconto.BackColor = Color.Transparent
                txtPercRitAcconto.Enabled = False
                txtPercRitAccSuImp.Enabled = False
                txtPercRitAcconto.Text = Nothing
                lblRitAccontoSuImpon.Enabled = False
                txtRitAccontoSuImp.Text = FormatNumber(0, SQL_intNumDecTotDoc)
                txtRitAccontoSuImp.Enabled = False
                txtPercRitAccSuImp.Text = 100
            Else
                ' With a withholding, the three stored values are shown as read, without number
                ' formatting.
                opzRitenutaAcconto.BackColor = Color.Lavender
                opzRitenutaAcconto.Checked = True
                txtPercRitAcconto.Text = myReader.Item("percRitAcconto")
                txtRitAccontoSuImp.Text = myReader.Item("RitAcconto")
                txtPercRitAccSuImp.Text = myReader.Item("percSuImponRitAcc")
            End If

            '---- spese
            txtSpesa.Text = myReader.Item("DescrizioneSpesa").ToString
            decSpese = DbDecimal(myReader.Item("PrezzoSpesa"))
            decAliqIVASpese = DbDecimal(myReader.Item("AliqIVASpesa"))
            txtIdSpesa.Text = DbInteger(myReader.Item("IDSpesaDoc"))
            ' bitAvviaFiltro is held False only while the expense and discount fields below are
            ' written.
            bitAvviaFiltro = False
            txtAliqIvaSpesa.Text = FormatNumber(decAliqIVASpese, SQL_intNumDecTotDoc)
            txtImportoSpese.Text = FormatNumber(decSpese, SQL_intNumDecTotDoc)
            ' Example: an expense of 50 at a 22 rate gives 50 × 22 / 100 = 11.
            txtImpostaSpesa.Text = FormatNumber(decSpese * decAliqIVASpese / 100, SQL_intNumDecTotDoc)
            txtScontoTot.Text = FormatNumber(DbDecimal(myReader.Item("Sconto")), SQL_intNumDecTotDoc)
            bitAvviaFiltro = True

            '---- note
            txtNoteGeneriche.Text = myReader.Item("NoteGeneriche").ToString
            cmbNotePieDiPagina.Text = myReader.Item("NotePieDiPagina").ToString
            txtLibero1.Text = myReader.Item("Libero1").ToString
            txtLibero2.Text = myReader.Item("Libero2").ToString
            txtLibero3.Text = myReader.Item("Libero3").ToString

            txtIDTipologiaSoggetto.Text = DbInteger(myReader.Item("IDTipologiaNominativo"))
            txtTipoContatto.Text = DbInteger(myReader.Item("TipoContatto"))

            '---- dati del destinatario salvati nel documento
            txtRagSoc_D.Text = myReader.Item("RagSociale_Nominativo").ToString
            ' These address fields come from the document, not the registry; the check after the
            ' loop detects whether they differ.
            txtIndirizzo_D.Text = myReader.Item("Indirizzo").ToString
            txtCittà_D.Text = myReader.Item("Città").ToString
            txtProvincia_D.Text = myReader.Item("Provincia").ToString
            txtCap_D.Text = myReader.Item("Cap").ToString
            cmbNazione_D.Text = myReader.Item("Nazione").ToString
            txtPIVA_D.Text = myReader.Item("Piva").ToString
            txtCF_D.Text = myReader.Item("CodiceFiscale").ToString
            txtRagSociale_D2.Text = myReader.Item("Denominazione_D2").ToString
            txtIndirizzo_D2.Text = myReader.Item("Indirizzo_D2").ToString
            txtCittà_D2.Text = myReader.Item("Città_D2").ToString
            txtProvincia_D2.Text = myReader.Item("Provincia_D2").ToString
            txtCap_D2.Text = myReader.Item("Cap_D2").ToString
            cmbNazione_D2.Text = myReader.Item("Nazione_D2").ToString

            '---- veicolo
            txtIDVeicoloCliente.Text = myReader.Item("IDVeicoloCliente").ToString
            cmbMarca.Text = myReader.Item("Marca").ToString
            txtModelloAuto.Text = myReader.Item("ModelloAutomezzo").ToString
            txtTarga.Text = myReader.Item("Targa").ToString
            txtKMPercorsi.Text = myReader.Item("KmPercorsi").ToString
            txtTelaio.Text = myReader.Item("Telaio").ToString

            '---- dati della lavorazione
            cmbStatoSchedaIntervento.Text = myReader.Item("StatoSchedaIntervento").ToString
            cmbStatoLavoro.Text = myReader.Item("StatoLavoro").ToString
            cmbResponsabile.Text = myReader.Item("ResponsabileTecnico").ToString
            txtDifettoRiscontrato.Text = myReader.Item("DifettoRiscontrato").ToString
            txtInterventoEseguito.Text = myReader.Item("InterventoEseguito").ToString
            Dim dtConsegna As Date? = ToNullableDate(myReader.Item("DataConsegna"))
            If dtConsegna.HasValue Then txtDataConsegna.Text = dtConsegna.Value.ToString("dd/MM/yyyy") Else txtDataConsegna.Clear()
            Dim dtIngresso As Date? = ToNullableDate(myReader.Item("DataIngresso"))
            If dtIngresso.HasValue Then txtDataIngresso.Text = dtIngresso.Value.ToString("dd/MM/yyyy") Else txtDataIngresso.Clear()
            txtOraConsegna.Text = myReader.Item("OraConsegna").ToString
            txtDescrizioneLavori.Text = myReader.Item("DescrizioneLavori").ToString
            txtSegnalazioni.Text = myReader.Item("Segnalazioni").ToString
            txtListaDanni.Text = myReader.Item("ListaDanni").ToString
            txtPreventivoSpesa.Text = myReader.Item("SpesaPreventivo").ToString

            '---- trasporto
            txtOraTrasporto.Text = myReader.Item("OraTrasporto").ToString
            cmbAMezzo.Text = myReader.Item("SpedizioneMezzo").ToString
            cmbCausale.Text = myReader.Item("CausaleTrasporto").ToString
            cmbPorto.Text = myReader.Item("Porto").ToString
            ' When a transport sheet exists for this document, CaricaDatiInskTrasporto fills its
            ' data; otherwise the carrier is taken from the document row.
            If ModSQL_AggDocumenti.SQL_verEsistIDDocInTAb_SkTrasporto(intIDDocumento) = True Then
                CaricaDatiInskTrasporto(intIDDocumento)
            Else
                txtVettore.Text = myReader.Item("Vettore").ToString
            End If
            cmbAspetto.Text = myReader.Item("ColliAspetto").ToString
            txtNumColli.Text = myReader.Item("ColliNum").ToString
            txtPeso.Text = myReader.Item("Peso").ToString
            ' With a null transport date, the picker keeps its previous value.
            If Not myReader.Item("DataTrasporto") Is DBNull.Value Then
                dteInizioTrasporto.Text = myReader.Item("DataTrasporto")
            End If

            '---- pagamento e scadenze
            If myReader.Item("IDModPagamento") Is DBNull.Value OrElse myReader.Item("IDModPagamento") = 0 Then
                cmbPagamento.Text = Nothing
            Else
                cmbPagamento.SelectedValue = Convert.ToInt32(myReader.Item("IDModPagamento"))
            End If
            ' Runs after the payment mode is set, passing both the document id and the document
            ' type.
            FiltraPagamentiCliente(intIDDocumento, intTipoDocumento)

            ' A null deposit leaves txtAcconto as it was.
            If Not myReader.Item("Acconto") Is DBNull.Value Then
                txtAcconto.Text = FormatNumber(myReader.Item("Acconto"), SQL_intNumDecTotDoc)
            End If
            txtSaldato.Text = FormatNumber(DbDecimal(myReader.Item("TotaleSaldato")), SQL_intNumDecTotDoc)
            txtDaSaldare.Text = FormatNumber(DbDecimal(myReader.Item("TotaleSaldoResiduo")), SQL_intNumDecTotDoc)
            ' The payment total shown always equals the net amount to pay.
            txtTotImportoPagamento.Text = FormatNumber(DbDecimal(myReader.Item("NettoAPagare")), SQL_intNumDecTotDoc)

            Dim DTDataSaldoDoc As DateTime? = ToNullableDate(myReader.Item("DataSaldoDoc"))
            If DTDataSaldoDoc.HasValue Then
                txtDataSaldoDoc.Text = DTDataSaldoDoc.Value.ToString("dd/MM/yyyy")
            Else
                txtDataSaldoDoc.Clear()
            End If
            ' A paid document turns the panel green and shows the link for changing the payment
            ' date; an unpaid one turns it salmon and hides the link.
            If DbBoolean(myReader.Item("Pagato")) = True Then
                opzDocSaldato.Checked = True
                panInfoPagDoc.BackColor = Color.LightGreen
                linkModDataSaldoDoc.Visible = True
            Else
                opzDocSaldato.Checked = False
                panInfoPagDoc.BackColor = Color.Salmon
                linkModDataSaldoDoc.Visible = False
            End If

            ' A null bank id falls back to the company's default bank.
            If myReader.Item("IDBanca") Is DBNull.Value Then
                BancaPredefinitaAzienda()
            Else
                intIDBanca = myReader.Item("IDBanca")
                DatiBancaPerIDBanca(intIDBanca)
            End If

            opzInsPrzIvato.Checked = DbBoolean(myReader.Item("DocConPrzIvati"))
            ' Called after the VAT-included check is set from the document.
            SelezionaIvatoNonIvato()

            '---- righe, documenti inclusi e allegati
            SQLvisDettDocCaricato(intIDDocumento)
            ' Cell formatting runs after SQLvisDettDocCaricato has filled the grid.
            FormattaDGCelleLottiEScadenze()
            FormattaDGCelleImporto()
            FiltraDocInclusi(intIDDocumento, intTipoDocumento)
            Tab_FileAllegati()
        End While
        myReader.Close()

        ' i dati dell'intestatario nel documento sono diversi dall'anagrafica: avviso di aggiornamento
        If intIDCliente <> 0 Then
            ' A difference shows the update panel and starts Timer1; no difference hides the panel
            ' and stops the timer.
            If DatiAnagraficaModificati(intIDCliente) = True Then
                pan_AggiornaDatiAnagrafici.Visible = True
                Timer1.Start()
            Else
                pan_AggiornaDatiAnagrafici.Visible = False
                Timer1.Stop()
            End If
        End If

        ' Called even when intIDCliente is 0.
        FiltraPartiteAperte(intIDCliente, False)

    End Sub

End Class
