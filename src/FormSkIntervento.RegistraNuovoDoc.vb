Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Printing

Partial Public Class FormSkIntervento
    Inherits System.Windows.Forms.Form

    Private strNomeDocumento As String
    ''' <summary>
    ''' Built at 288 from strNomeDocumento, the composed number, the txtNomInModifica text and the
    ''' formatted document date.
    ''' </summary>
    Private strDescrizioneDocumento As String

    ''' <summary>
    ''' Reads the whole form into local values and checks the dates and numbering. It saves the
    ''' header through SQL_RegistraNuovoDoc, then fetches the new ID and writes lines, references
    ''' and attachments with it. Any validation exit happens before SQL_RegistraNuovoDoc, so a
    ''' rejected form writes no header.
    ''' </summary>
    Public Sub RegistraNuovoDoc()

        ' Runs before any form value is read.
        Update_nPos_inRow()

        Dim strAnnoDocumento As String

        Dim intNumerazSezionale As String
        ' Left as Nothing rather than an empty string, so the SQL calls below receive no section
        ' value; in the concatenation at 120 Nothing contributes nothing.
        If Len2(cmbNr2.Text) = 0 Then 'può essere assente
            intNumerazSezionale = Nothing
        Else
            intNumerazSezionale = Trim(cmbNr2.Text)
        End If

        strAnnoDocumento = Trim(txtNumerazAnno.Text)

        ' Full document number as number, year text and section joined with no separator, e.g.
        ' "12", "X" and "S" give "12XS", or "12X" with no section.
        Dim strNumDoc As String = Trim(txtNumDoc.Text) & strAnnoDocumento & Trim(intNumerazSezionale)

        Dim strRifOrdineCliente As String
        Dim lngIDCasPag As Integer
        Dim dteDataDoc As Date


        Dim dbl_ScontoTot As Single
        Dim sngAliquotaIVA As Decimal
        Dim sng_Importo_Spese As Decimal
        Dim sng_PercRitAcconto As Single
        Dim sng_PercRitAccSuImp As Single

        Dim sngTotImponibile As Decimal
        Dim sngTotIva As Decimal
        Dim sngTotIvato As Decimal
        Dim sngTotDare As Decimal
        Dim sngTotAvere As Decimal
        Dim sng_Scaduto As Decimal
        Dim sngNettoAPagare As Decimal
        Dim sngAccontato As Decimal
        Dim sngSaldato As Decimal
        Dim sngDaSaldare As Decimal
        Dim sngRitAccontoSuImp As Single
        Dim bitSaldato As Boolean

        Dim lIDTipoSoggetto As Integer
        Dim lIDTipoContatto As Integer


        Dim strDescrizCommessaCliente As String

        Dim lngIdCategCliente As Integer

        Dim dblTotCosto As Decimal
        Dim dblTotRicavo As Decimal
        Dim dblTotVenduto As Decimal

        Dim dblTotPercRicavo As Decimal

        Dim sngImpNRTot_IVA_Pres As Single
        Dim sngImpNRTot_IVA_NonPres As Single
        Dim intRighiESistenti As Integer

        '**************************************************
        'nuovi campi 27/04/2021
        Dim strRifOrdClienDataOrdCliente As String
        Dim datRifOrdClienDataOrdCliente As Nullable(Of Date)
        Dim strRifOrdClienNumeroDDT As String

        '*******************
        '25/02/2023
        Dim dataDelGiorno As DateTime
        Dim strOrario As String
        '*******************

        Dim strNoteInput As String
        Dim bitGenAutoDaArtSottoscorta As Boolean

        '----------------------
        'INTESTAZIONE ANAGRAFICA
        strRifOrdineCliente = Trim(txtRifOrdineCliente.Text).ToString
        '-----------------

        Call ImpostaRitAccTrue_False()

        'DATA DOCUMENTO
        dteDataDoc = DataDoc.Value.Date

        '--------------------------------------------------
        Dim strDataPerControlloSql As String
        Dim strStrDataInizioTraspNULL As String
        ' Nullable only to match the save parameter; here it always holds the transport-start
        ' picker's date, time stripped.
        Dim datDataInizioTraspNULL As Nullable(Of Date) = dteInizioTrasporto.Value.Date
        ' Formatted date text reused in the document description at 288 and in the web numbering
        ' record at 526.
        strDataPerControlloSql = DataPerDescrizione(dteDataDoc)
        strStrDataInizioTraspNULL = DataPerDescrizione(datDataInizioTraspNULL)

        'ANNO DOCUMENTO
        intAnnoDocumento = Convert.ToInt32(dteDataDoc.Year)

        ' Assigns the class-level customer ID; an empty or non-numeric text makes Convert.ToInt32
        ' throw, so a customer must be selected before registering.
        intIDCliente = Convert.ToInt32(txtIDAnagrafica.Text)

        If Len2(cmbPagamento.Text) = 0 Then
            lngIDCasPag = 0
        Else
            ' Uses the bound SelectedValue, not the displayed text, as the payment ID; an empty
            ' combo text gives 0.
            lngIDCasPag = Convert.ToInt32(cmbPagamento.SelectedValue)
        End If

        If Len2(txtAcconto.Text) = 0 Then
            sngAccontato = 0
        Else
            sngAccontato = Convert.ToDecimal(txtAcconto.Text)
        End If

        If Len2(txtScontoTot.Text) = 0 Then
            dbl_ScontoTot = 0
        Else
            ' Convert.ToSingle parses with the current culture, so the decimal separator must
            ' match it.
            dbl_ScontoTot = Convert.ToSingle(txtScontoTot.Text)
        End If

        If Len2(txtAliqIvaSpesa.Text) = 0 Then
            sngAliquotaIVA = 0
        Else
            sngAliquotaIVA = Convert.ToDecimal(txtAliqIvaSpesa.Text)
        End If

        If Len2(txtImportoSpese.Text) = 0 Then
            sng_Importo_Spese = 0
        Else
            sng_Importo_Spese = Convert.ToDecimal(txtImportoSpese.Text)
        End If

        If Len2(txtPercRitAcconto.Text) = 0 Then
            sng_PercRitAcconto = 0
        Else
            sng_PercRitAcconto = Convert.ToSingle(txtPercRitAcconto.Text)
        End If

        If Len2(txtPercRitAccSuImp.Text) = 0 Then
            ' An empty field defaults to 100, not 0, unlike every other numeric field here.
            sng_PercRitAccSuImp = 100
        Else
            sng_PercRitAccSuImp = Convert.ToSingle(txtPercRitAccSuImp.Text)
        End If

        If Len2(txtNettoAPagare.Text) = 0 Then
            sngNettoAPagare = 0
        Else
            sngNettoAPagare = Convert.ToDecimal(txtNettoAPagare.Text)
        End If

        If Len2(txtDaSaldare.Text) = 0 Then
            sngDaSaldare = 0
        Else
            sngDaSaldare = Convert.ToDecimal(txtDaSaldare.Text)
        End If

        If Len2(txtSaldato.Text) = 0 Then
            sngSaldato = Convert.ToDecimal(0)
        Else
            sngSaldato = Convert.ToDecimal(txtSaldato.Text)
        End If

        If Len2(txtRitAccontoSuImp.Text) = 0 Then
            sngRitAccontoSuImp = 0
        Else
            sngRitAccontoSuImp = Convert.ToSingle(txtRitAccontoSuImp.Text)
        End If

        'SALDATO X SCALDENZA
        If sngDaSaldare <= 0 Then bitSaldato = True Else bitSaldato = False

        ' These three totals have no empty check; a blank or non-numeric box throws here.
        sngTotImponibile = Convert.ToDecimal(txtTotImponibile.Text)

        sngTotIva = Convert.ToDecimal(txtTotIVA.Text)
        sngTotIvato = Convert.ToDecimal(txtTotIvato.Text)

        If Len2(txtIDTipologiaSoggetto.Text) = 0 Then
            lIDTipoSoggetto = 0
        Else
            lIDTipoSoggetto = Convert.ToInt32(txtIDTipologiaSoggetto.Text)
        End If

        If Len2(txtTipoContatto.Text) = 0 Then
            lIDTipoContatto = 0
        Else
            lIDTipoContatto = Convert.ToInt32(txtTipoContatto.Text)
        End If

        'COMMESSA CLIENTE
        strDescrizioneDocumento = strNomeDocumento & " N° " & strNumDoc & " (" & Trim(txtNomInModifica.Text) & ")" & "  - del " & strDataPerControlloSql

        If Len2(txtTotCosto.Text) = 0 Then
            dblTotCosto = 0
        Else
            dblTotCosto = Convert.ToDecimal(txtTotCosto.Text)
        End If

        If Len2(txtTotRicavo.Text) = 0 Then
            dblTotRicavo = 0
        Else
            dblTotRicavo = Convert.ToDecimal(txtTotRicavo.Text)
        End If

        If Len2(txtTotVenduto.Text) = 0 Then
            dblTotVenduto = 0
        Else
            dblTotVenduto = Convert.ToDecimal(txtTotVenduto.Text)
        End If

        If Len2(txtTotPercRIcavo.Text) = 0 Then
            dblTotPercRicavo = 0
        Else
            ' The percent sign is removed before parsing, e.g. "25%" becomes 25.
            dblTotPercRicavo = Convert.ToDecimal(txtTotPercRIcavo.Text.Replace("%", ""))
        End If

        ' These three stay at zero and are passed unchanged to the save call.
        sngImpNRTot_IVA_Pres = 0
        sngImpNRTot_IVA_NonPres = 0
        intRighiESistenti = 0


        'SCADENZA 
        If verificaInsDataScadenzaLotto() = True Then

            ' Demo limit per document type: when reached, a message is shown and the method
            ' returns whether or not the browser opens.
            If ModSQL_AggDocumenti.LimiteMaxInserimentoSuperato(intTipoDocumento) = True Then
                Dim strMess As String = "Hai superato il limite massimo di inserimento per la versione DEMO" & vbNewLine & "Per acquistare la versione completa contattare EvralixSoftware " & vbNewLine & "email: info@softwarehouse.example" & vbNewLine & "sito web: http://www.softwarehouse.example"
                MessageBox.Show(strMess, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Try
                    System.Diagnostics.Process.Start("http://www.softwarehouse.example")
                    Return
                Catch ex As Exception
                    Return
                End Try
            Else

                ' The wait cursor and the waiting form are shown only on the path that goes on to
                ' save; they are reset at 543 and 544.
                Me.Cursor = Cursors.WaitCursor
                Attendere.Show()

                dataDelGiorno = Now()

                ' The parts are zero-padded (Mono parses the picker text exactly), e.g. "09:05:03"; it is
                ' stored as the document time.
                Dim strOra As String = dataDelGiorno.Hour.ToString("00")
                Dim strMin As String = dataDelGiorno.Minute.ToString("00")
                Dim strSec As String = dataDelGiorno.Second.ToString("00")

                dteOra.Text = strOra & ":" & strMin & ":" & strSec

                strOrario = dteOra.Text


                ' Throws if the number box is empty or non-numeric.
                Dim intNumDoc1 As Integer = Convert.ToInt32(txtNumDoc.Text)


                ' When the composed number already exists for this type and year, a new number is
                ' taken. The text box is updated first, because the save at 506 and the web record
                ' at 526 read the number from txtNumDoc.Text.
                If _VerificaNumerazioneEsistente(strNumDoc, 0, intTipoDocumento, True, intAnnoDocumento) = 1 Then
                    intNumDoc1 = SQL_NuovoNumeroDoc(intAnnoDocumento, intNumerazSezionale, intTipoDocumento)
                    txtNumDoc.Text = intNumDoc1
                    strNumDoc = Trim(txtNumDoc.Text) & Trim(txtNumerazAnno.Text) & Trim(intNumerazSezionale)
                End If

            End If

            ' Identifier passed into the save and reused at 521 to find the row just written.
            Dim strStrIdentPerApp As String = Trim(_IdentificativoCASSA())
            lngIdCategCliente = SQL_RecuperaIDCategoriaCliente(intIDCliente)

            Dim bitIvaSospesa As Boolean = opzIvaSospesa.Checked
            Dim bitIvaPerCassa As Boolean = opzIvaPerCassa.Checked

            Dim intCentroDiCostoRic As Integer
            If Len2(cmbCentriDiCosto.Text) = 0 Then
                ' Assigning Nothing to an Integer stores 0, so no cost centre is passed as 0.
                intCentroDiCostoRic = Nothing
            Else
                intCentroDiCostoRic = Convert.ToInt32(cmbCentriDiCosto.SelectedValue)
            End If

            '****************** IMPOSTAZIONI SCHEDA INTERVENTO ******************
            'IMMESSI IN MODIFICA
            Dim strStatoSchedaIntervento As String
            Dim strStatoLavoro As String
            Dim strResponsabile As String
            Dim strDifettoRiscontrato As String
            Dim strInterventoEseguito As String
            ' Declared as String; it carries the trimmed masked text, or Nothing when no date was
            ' entered.
            Dim datDataConsegna As String
            Dim intIDVeicoloCliente As Integer
            Dim strMarca As String
            Dim strVeicoloCliente As String
            Dim strTarga As String
            Dim strKMPercorsi As String
            Dim strTelaio As String

            Dim strDescrizioneLavori As String
            Dim strSegnalazioni As String
            Dim strListaDanni As String
            Dim strPreventivoSpesa As String

            Dim intIDBanca As Integer
            Dim bitFirmaVoce As Boolean
            Dim strLibero1 As String
            Dim strLibero2 As String
            Dim strLibero3 As String
            'IMMESSI IN VISUALIZZAZIONE

            strStatoSchedaIntervento = Trim(cmbStatoSchedaIntervento.Text)
            strStatoLavoro = Trim(cmbStatoLavoro.Text)
            strResponsabile = Trim(cmbResponsabile.Text)
            strDifettoRiscontrato = Trim(txtDifettoRiscontrato.Text)
            strInterventoEseguito = Trim(txtInterventoEseguito.Text)

            'DATA CONSEGNA
            If VerificaInserimentoData(txtDataConsegna.Text) = True Then

                ' The empty mask with only the slashes means no date was typed, so Nothing is
                ' stored instead of the mask text.
                If txtDataConsegna.Text = "  /  /" Then
                    datDataConsegna = Nothing
                Else
                    datDataConsegna = Trim(txtDataConsegna.Text)
                End If

            Else
                Me.Cursor = Cursors.Default
                Attendere.Close()
                MessageBoxAutoClose.Show("Data Consegna errata", "errore")
                txtDataConsegna.Focus()
                Exit Sub
            End If

            '***
            Dim strDataIngresso As String
            ' Same rule as the delivery date: an empty mask means no date, and invalid text stops
            ' the registration before saving.
            If VerificaInserimentoData(txtDataIngresso.Text) = True Then

                If txtDataIngresso.Text = "  /  /" Then
                    strDataIngresso = Nothing
                Else
                    strDataIngresso = Trim(txtDataIngresso.Text)
                End If

            Else
                Me.Cursor = Cursors.Default
                Attendere.Close()
                MessageBoxAutoClose.Show("Data Ingresso errata", "errore")
                txtDataIngresso.Focus()
                Exit Sub
            End If


            Dim strOraConsegna As String

            ' An empty or blank delivery time is passed as Nothing rather than an empty string.
            If Len2(Trim(txtOraConsegna.Text)) = 0 Then
                strOraConsegna = Nothing
            Else
                strOraConsegna = Trim(txtOraConsegna.Text)
            End If


            ' Without a linked vehicle record the ID is 0; brand, model, plate, kilometres and
            ' chassis are still saved as free text.
            If Len2(txtIDVeicoloCliente.Text) = 0 Then
                intIDVeicoloCliente = 0
            Else
                intIDVeicoloCliente = Convert.ToInt32(txtIDVeicoloCliente.Text)
            End If

            strMarca = Trim(cmbMarca.Text)
            strVeicoloCliente = Trim(txtModelloAuto.Text)
            strTarga = Trim(txtTarga.Text)
            strKMPercorsi = Trim(txtKMPercorsi.Text)
            strTelaio = Trim(txtTelaio.Text)

            strDescrizioneLavori = Trim(txtDescrizioneLavori.Text)
            strSegnalazioni = Trim(txtSegnalazioni.Text)
            strListaDanni = Trim(txtListaDanni.Text)
            strPreventivoSpesa = Trim(txtPreventivoSpesa.Text)


            If Len2(txtIDBancaNs.Text) = 0 Then
                intIDBanca = 0
            Else
                intIDBanca = Convert.ToInt32(txtIDBancaNs.Text)
            End If

            ' Never set from the form here; the document is always saved with this flag False.
            bitFirmaVoce = False

            strLibero1 = Trim(txtLibero1.Text)
            strLibero2 = Trim(txtLibero2.Text)
            strLibero3 = Trim(txtLibero3.Text)

            'VERIFICA GEN ORDINE DA SOTTOSCORTA
            If _VisStatoCheckBox("chkGenOrdineArtSottoscorta", intTipoDocumento) = True Then
                Call GeneraOrdineDaArtSottoscorta(False)
                ' Checked after generation, so a document whose generation produced no rows is
                ' never saved.
                If dgDettagli.RowCount = 0 Then

                    Me.Cursor = Cursors.Default
                    Attendere.Close()
                    MessageBoxAutoClose.Show("Non sono presenti articoli! Impossibile salvare!", "attenzione")
                    Exit Sub
                End If

            Else
                Call VerificaSottoscorta() ' aggiorna sottoscorta in TabArticoli
            End If
            'FINE **************** IMPOSTAZIONI SCHEDA INTERVENTO


            Dim idSpese As Integer = 0
            ' An empty field gives 0; otherwise the text is parsed as Decimal and stored in the
            ' Integer.
            If Len2(txtIdSpesa.Text) = 0 Then
                idSpese = 0
            Else
                idSpese = Convert.ToDecimal(txtIdSpesa.Text) '0 nuovo ,1 modifica 
            End If


            'Registra nuovo doc, INS-AGG DATI IN TabDoc e TabDocDett
            '*********

            Dim strAliasAffid As String = ""
            Dim datScadenzaCQI As Nullable(Of Date) = Nothing
            Dim strNumeroCQI As String = ""


            ' Arguments are positional and many share a type, so a swapped pair would not fail to
            ' compile. The numeric number is re-read from txtNumDoc.Text, so it reflects any
            ' renumbering at 352. The composed strNumDoc, year, date, totals and vehicle fields
            ' are passed alongside it.
            ModSQL_AggDocumenti.SQL_RegistraNuovoDoc(intTipoDocumento, "", intIDCliente, lIDTipoContatto, lIDTipoSoggetto,
                                                             Trim(txtRagSoc_D.Text), Trim(txtIndirizzo_D.Text), Trim(txtCittà_D.Text), Trim(txtProvincia_D.Text), Trim(txtCap_D.Text), Trim(cmbNazione_D.Text), Trim(txtPIVA_D.Text), Trim(txtCF_D.Text),
                                                             Trim(txtRagSociale_D2.Text), Trim(txtIndirizzo_D2.Text), Trim(txtCittà_D2.Text), Trim(txtProvincia_D2.Text), Trim(txtCap_D2.Text), Trim(cmbNazione_D2.Text),
                                                             0, Convert.ToInt32(Trim(txtNumDoc.Text)), intNumerazSezionale, strNumDoc, intAnnoDocumento, dteDataDoc,
                                                             cmbPagamento.Text, Trim(cmbAMezzo.Text), Trim(cmbCausale.Text), Trim(cmbPorto.Text), Trim(txtVettore.Text), Trim(cmbAspetto.Text), Trim(txtNumColli.Text),
                                                             dbl_ScontoTot, sngTotImponibile, sngTotIva, sngTotIvato, sngNettoAPagare, Trim(txtPeso.Text), Trim(txtNoteGeneriche.Text), datDataInizioTraspNULL, Trim(txtOraTrasporto.Text),
                                                             lngIDCasPag, intIDUtenteConnesso, intRighiESistenti, Trim(txtSpesa.Text), sngAliquotaIVA, sng_Importo_Spese, Trim(cmbNotePieDiPagina.Text), dblTotCosto, dblTotRicavo,
                                                             sng_PercRitAcconto, sng_PercRitAccSuImp, sngRitAccontoSuImp, sngImpNRTot_IVA_Pres, sngImpNRTot_IVA_NonPres, sngSaldato,
                                                             sngDaSaldare, sngAccontato, bitSaldato, strAliasAffid, datScadenzaCQI, strNumeroCQI, Nothing, strStrIdentPerApp, strOrario, False, lngIdCategCliente,
                                                             bitIvaSospesa, bitIvaPerCassa, intCentroDiCostoRic, strRifOrdineCliente, strStatoLavoro, strResponsabile, strDifettoRiscontrato, strInterventoEseguito,
                                                             datDataConsegna, intIDVeicoloCliente, strMarca, strVeicoloCliente, strTarga, strKMPercorsi, strTelaio, intIDBanca, strOraConsegna, strDataIngresso, bitFirmaVoce,
                                                             dblTotVenduto, dblTotPercRicavo, opzInsPrzIvato.Checked, strStatoSchedaIntervento, strDescrizioneLavori, strSegnalazioni, strListaDanni, strPreventivoSpesa,
                                                             strLibero1, strLibero2, strLibero3, idSpese, "")


            ' The new ID is looked up by document type and the identifier from 358. It must be
            ' read before the lines, references and attachments are written, since all of them use
            ' it.
            intIDDocumento = SQL_UltimoIDDocRegistrato(intTipoDocumento, strStrIdentPerApp)
            ' Shows the new ID on the form.
            txtIDDoc.Text = intIDDocumento



            ' Only in web mode is the number also recorded through the service, using the same
            ' number, section and formatted date as the saved document.
            If bitModalitàWeb = True Then myServiceEvraLix.SQl_InsertInTabNumerazioneDoc(Convert.ToInt32(Trim(txtNumDoc.Text)), intNumerazSezionale, strNumDoc, strDataPerControlloSql, "", Nothing, intIDCliente, "", Nothing, intTipoDocumento, intAnnoDocumento)



            '-------------------------------------


            ScriviNeiDettagli(intIDDocumento)

            'AGIORNAMENTO IN TABBCO IDTIPODOCINCLUSO
            Call ScriviRifDocIncluso(intIDDocumento, intTipoDocumento)

            ' Runs after the ID is known, since attachments are tied to the saved document.
            Call LeggiFileAllegatiInDgERegistra()

            VerificaInBaseAIDTipoDocPerAggiornInSkTrasporto()
            'MODIFICA-REGISTRA END

            Me.Cursor = Cursors.Default
            ' Closes the waiting form shown at 334, now that all writes have finished.
            Attendere.Close()

            ' Reports the final number, which may differ from the typed one after renumbering.
            MessageBoxAutoClose.Show("Il documento è stato registrato con il numero: " & strNumDoc, "info")

            ' Any error while refreshing the archive is swallowed, so a refresh failure never
            ' affects the already saved document.
            Try
                If VerificaFormAperto("ArchivioDocumenti") = True Then
                    ' Assumes the owner of this form is the archive form; the cast throws
                    ' otherwise and the exception is swallowed.
                    CType(Me.Owner, ArchivioDocumenti).FiltraRecord()
                End If
            Catch ex As Exception

            End Try

            ' Marks the document as saved and shows the section/number box.
            Registra = False
            btnRegistra.Text = "Modifica"
            txtNomInModifica.Visible = True
        End If

    End Sub

End Class
