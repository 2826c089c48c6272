Imports ClosedXML
Imports ClosedXML.Excel
Imports System.Net.Mail
Imports Microsoft.Reporting.WinForms
Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class Form_Documenti
    Inherits Form


    ''' <summary>
    ''' carica dal database e visualizza nel form il documento indicato
    ''' </summary>
    ''' <param name="intIDDoc"></param>
    ''' <remarks></remarks>
    Public Sub SQLVIsualizzaDocumento(intIDDoc As Integer)
        '*************************** procedura richiamata dal click sul result row  *************************
        Dim decSpeseSpedizione, decAliqIVASpese As Decimal
        Dim StrNumSec As String
        Dim intIDBanca As Integer
        Dim intIDAgente As Integer


        ' modificare lo stato di btnRegistra di questo form in "Modifica" dato che da campo risulta vuoto
        btnRegistra.Text = "Modifica"
        ' Reset together with the "Modifica" caption above, so the form's insert/edit flag matches
        ' the caption before any field is filled.
        Registra = 0

        ' Form-level field that every later helper in this method receives: transport sheet, PA
        ' invoice data, payments, agent commissions, detail lines and included documents. It must
        ' be set before the query runs.
        intIDDocumento = intIDDoc

        '*************************** aggiunto il 9/6/2020 **********************************
        ' il num e codice cliente in modifica ora è visibile
        txtNomInModifica.Visible = True
        '************************************************************

        ' visualizza il numero id in txtBox per controllo. Questo serve da solo per la modifica
        txtIDDoc.Text = intIDDocumento

        ' The ID is concatenated into the statement as text; it is an Integer, so the text is only
        ' digits and an optional minus sign.
        Dim sql As String


        ' *********************** qui carica la la tabella principale ***********************
        sql = "SELECT * FROM TabDocumenti WHERE IDDocumento = " & intIDDocumento.ToString
        ' The command comes from cl._command_for_SqlDataReader. Opening it with
        ' CommandBehavior.CloseConnection ties the connection's lifetime to the reader.
        Dim sqlCmd = cl._command_for_SqlDataReader(sql)
        ' The query filters on IDDocumento, so the loop body runs once for each matching row. If
        ' nothing matches, no control is touched, and only the customer checks after the loop run,
        ' with whatever intIDCliente already holds.
        Using myReader As SqlClient.SqlDataReader = sqlCmd.ExecuteReader(CommandBehavior.CloseConnection)
        '_____ inizio ciclo WHILE
        While myReader.Read
            ' intTipoDocumento is a form-level value set before this call, not a column of the
            ' row. Types 2, 7, 9 and 12 show the payment print options and the issued-invoice
            ' controls; every other type hides them.
            Select Case intTipoDocumento


                Case 2, 7, 9, 12
                    ' The visibility set here is overridden by the DocEmesso block below, which
                    ' sets both print options visible in all three of its branches.
                    opzStampaPagamentiAggiornati.Visible = True
                    opzStampaPagPrimaRegistrazione.Visible = True
                    '*****   gestione della colonna fattura emessa
                    lblFatturaEmessa.Visible = True
                    BtnFatturaEmessa.Visible = True
                    ' This checkbox value is also overwritten by the DocEmesso block, which sets
                    ' it from the stored column for every document type.
                    chkFattEmessa.Checked = True

                Case Else
                    opzStampaPagamentiAggiornati.Visible = False
                    opzStampaPagPrimaRegistrazione.Visible = False
                    '*****   gestione della colonna fattura emessa
                    lblFatturaEmessa.Visible = False
                    BtnFatturaEmessa.Visible = False
                    chkFattEmessa.Checked = False

            End Select

            '*****   gestione della colonna fattura emessa
            If myReader.Item("DocEmesso") Is DBNull.Value Then
                ' A null DocEmesso is handled the same as False: the unselected image is shown,
                ' the box is unchecked and "updated payments" is the preselected print option.
                BtnFatturaEmessa.BackgroundImage = My.Resources.img_SelectFalse
                chkFattEmessa.Checked = False
                opzStampaPagamentiAggiornati.Visible = True
                opzStampaPagPrimaRegistrazione.Visible = True
                opzStampaPagamentiAggiornati.Checked = True

            ElseIf myReader.Item("DocEmesso") = True Then
                ' Issued document: the selected image is shown and printing with the payments as
                ' first registered is preselected instead.
                BtnFatturaEmessa.BackgroundImage = My.Resources.img_select1
                chkFattEmessa.Checked = True
                opzStampaPagamentiAggiornati.Visible = True
                opzStampaPagPrimaRegistrazione.Visible = True
                opzStampaPagPrimaRegistrazione.Checked = True
            Else
                BtnFatturaEmessa.BackgroundImage = My.Resources.img_SelectFalse
                chkFattEmessa.Checked = False
                opzStampaPagamentiAggiornati.Visible = True
                opzStampaPagPrimaRegistrazione.Visible = True
                opzStampaPagamentiAggiornati.Checked = True
            End If

            ' OrElse short-circuits, so the comparison with 0 is never evaluated on a DBNull
            ' value. Null and 0 both mean that no customer is linked.
            If myReader.Item("IDAnagrafica") Is DBNull.Value OrElse myReader.Item("IDAnagrafica") = 0 Then
                intIDCliente = 0
                txtNomInModifica.Text = Nothing
                ' Only type 8 documents without a customer get the generic-customer setup; other
                ' types just leave the name box empty.
                If intTipoDocumento = 8 Then
                    '  di default la tipologia è 2: cliente
                    Call ImpostaXClienteGenerico()


                Else

                    txtNomInModifica.Text = Nothing

                End If

                ' Written after the type-8 branch, so it shows intIDCliente as it stands once
                ' ImpostaXClienteGenerico has run.
                txtIDAnagrafica.Text = intIDCliente

            Else
                ' Trim yields a String that is converted implicitly to the Integer field; a
                ' non-numeric value would raise an InvalidCastException here.
                intIDCliente = Trim(myReader.Item("IDAnagrafica"))
                txtNomInModifica.Text = Trim((myReader.Item("RagSociale_Nominativo")))

                txtIDAnagrafica.Text = intIDCliente
            End If

            If intIDCliente <> 0 Then
                ' A customer flagged bitClientePA switches the transmission format to FPA12.
                ' Otherwise the combo keeps whatever value it already had; it is not reset.
                If cl.sqlScalar_bit("SELECT bitClientePA FROM ANAGRAFICA WHERE IDAnagrafica = " & intIDCliente.ToString) Then
                    cmbFormatoTrasmissione.Text = "FPA12"
                End If

            End If

            '**************************** visualizza listino predefinito ************************************
            If intTipoDocumento = 2 Then
                ' For type 2, an enabled default price list in the invoice configuration takes
                ' priority over the customer's own list.
                If Mod_CreaFileCfgFatture._AttivaListinoPrefefInFattura = True Then
                    Dim intIDListinoPredefinito As Integer
                    intIDListinoPredefinito = Mod_CreaFileCfgFatture._IDListinoPredefInFatt
                    cmbListino.SelectedValue = intIDListinoPredefinito
                Else
                    If intIDCliente <> 0 Then '**** estrae il listino del cliente se già non è impostato il predefinito
                        ' ListinoCliente returning 0 means the customer has no list, and list 1 is
                        ' used instead. Otherwise the function is called again to fetch the value
                        ' it returned.
                        If ModSQL_TabListiniDescrizione.ListinoCliente(intIDCliente) = 0 Then
                            cmbListino.SelectedValue = 1
                        Else
                            cmbListino.SelectedValue = ModSQL_TabListiniDescrizione.ListinoCliente(intIDCliente)
                        End If
                    Else
                        cmbListino.SelectedValue = 1
                    End If
                End If
            ElseIf intTipoDocumento = 8 Then
                If intIDCliente <> 0 Then '**** estrae il listino del cliente 
                    If ModSQL_TabListiniDescrizione.ListinoCliente(intIDCliente) = 0 Then
                        cmbListino.SelectedValue = 1
                    Else
                        cmbListino.SelectedValue = ModSQL_TabListiniDescrizione.ListinoCliente(intIDCliente)
                    End If
                Else
                    Dim intIDListinoPredefinito As Integer
                    ' Type 8 documents without a customer take the default list from
                    ' Mod_creaFileCfgVB._ListinoPredefCasseVBanco rather than list 1.
                    intIDListinoPredefinito = Mod_creaFileCfgVB._ListinoPredefCasseVBanco()

                    cmbListino.SelectedValue = intIDListinoPredefinito

                End If
            Else
                ' All other document types use the customer's list, falling back to list 1 when
                ' the customer has none or no customer is linked.
                If intIDCliente <> 0 Then '**** estrae il listino del cliente 
                    If ModSQL_TabListiniDescrizione.ListinoCliente(intIDCliente) = 0 Then
                        cmbListino.SelectedValue = 1
                    Else
                        cmbListino.SelectedValue = ModSQL_TabListiniDescrizione.ListinoCliente(intIDCliente)
                    End If
                Else
                    cmbListino.SelectedValue = 1
                End If
            End If

            Dim intNumeroDoc As Integer = Trim(myReader.Item("NumeroDocumento"))
            ' The text box gets the raw column value; NumeroDocumento is read with no DBNull
            ' check, so the row must hold a number.
            txtNumDoc.Text = myReader.Item("NumeroDocumento")


            ' ToString turns a DBNull into an empty string, so a null RifOrdine clears the box
            ' instead of making Trim fail.
            txtRifOrdineCliente.Text = Trim(myReader.Item("RifOrdine").ToString)    '******va messo tostring perchè la prima volta era null

            If myReader.Item("NumSec") Is DBNull.Value Then
                ' A null NumSec leaves cmbNr2 empty; a present value is trimmed before display.
                StrNumSec = Nothing
            Else
                StrNumSec = Trim(myReader.Item("NumSec"))
            End If
            cmbNr2.Text = StrNumSec

            ' Form-level year of the document; it is shown after the number as a slash followed by
            ' the year.
            intAnnoDocumento = myReader.Item("AnnoDocumento")
            txtNumerazAnno.Text = Trim("/" & Convert.ToString(intAnnoDocumento))

            ' data del documento
            Dim DataDocNullable = Mod_SqlDataHelper.ToNullableDate(myReader.Item("DataDocumento"))

            ' ToNullableDate gives a Nullable date. When it has a value, the picker and the
            ' DataDocumento field both get only its date part, with the time dropped.
            If DataDocNullable.HasValue Then
                ' data valida presente nel DB
                DataDoc.Value = DataDocNullable.Value.Date
                DataDocumento = DataDocNullable.Value.Date

                Dim DataOdiernaSiculaBoll = DataDocNullable.Value.Date

                ' Holds the date as stored in the row. It is Nothing when the row has no date,
                ' which tells a stored date apart from the today's date used to fill the picker.
                _DataDocumentoOriginale = DataDocNullable.Value.Date
            Else
                ' data assente nel DB
                DataDoc.Value = DataNow().Date
                ' With no stored date, the picker and DataDocumento fall back to DataNow's date
                ' part.
                DataDocumento = DataDoc.Value.Date

                Dim DataOdiernaSiculaBoll = DataDoc.Value.Date

                _DataDocumentoOriginale = Nothing
            End If


            ' Null and 0 both leave intIDUtente at 0.
            If myReader.Item("IDUtente") Is DBNull.Value OrElse myReader.Item("IDUtente") = 0 Then
                intIDUtente = 0
            Else
                intIDUtente = myReader.Item("IDUtente")
            End If


            If myReader.Item("IDDestinazione") Is DBNull.Value OrElse myReader.Item("IDDestinazione") = 0 Then
            Else
                Dim inDest As Integer = myReader.Item("IDDestinazione")
            End If

            ' ************************************************************* caso bolle il checkbox si possono abilitare
            If intTipoDocumento = 2 Or intTipoDocumento = 12 Or intTipoDocumento = 9 Then
                ' Suspended VAT and cash-basis VAT apply only to types 2, 9 and 12. The
                ' split-payment label follows the suspended-VAT checkbox.
                opzIvaSospesa.Visible = True
                If myReader.Item("IvaSospesa") Is DBNull.Value Then
                    ' Assigning 0 to Checked converts implicitly to False.
                    opzIvaSospesa.Checked = 0
                    lblSplitPayment.Visible = False

                Else
                    opzIvaSospesa.Checked = myReader.Item("IvaSospesa")

                End If
                ' Evaluated after the stored value is loaded, so the label reflects either the
                ' database value or the False set for a null.
                If opzIvaSospesa.Checked = True Then
                    lblSplitPayment.Visible = True

                Else
                    lblSplitPayment.Visible = False

                End If

                ' Only the checked state of opzIvaPerCassa is set in this branch; its visibility
                ' keeps whatever it had before.
                If myReader.Item("IvaPerCassa") Is DBNull.Value Then
                    opzIvaPerCassa.Checked = 0
                Else
                    opzIvaPerCassa.Checked = myReader.Item("IvaPerCassa")

                End If
            Else ' in tutti gli altri casi è sempre false, cioè da non visualizzare, sia se null o se false
                ' For all other types both VAT options are hidden and unchecked, whatever the row
                ' holds.
                opzIvaSospesa.Visible = False
                opzIvaSospesa.Checked = 0

                lblSplitPayment.Visible = False
                opzIvaPerCassa.Visible = False
                opzIvaPerCassa.Checked = 0

            End If

            ' Totals are shown with SQL_intNumDecTotDoc decimals. With TriState.UseDefault,
            ' grouping and separators come from the current culture: for example, 1234.5 with two
            ' decimals becomes 1,234.50 under en-US.
            txtTotIvato.Text = FormatNumber(myReader.Item("TotaleIvato"), SQL_intNumDecTotDoc, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            txtTotImponibile.Text = FormatNumber(myReader.Item("TotaleImponibile"), SQL_intNumDecTotDoc, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            txtTotIVA.Text = FormatNumber(myReader.Item("TotaleIVA"), SQL_intNumDecTotDoc, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            txtNettoAPagare.Text = FormatNumber(myReader.Item("NettoAPagare"), SQL_intNumDecTotDoc, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

            ' A null cost centre clears the combo text. Otherwise the combo selects the item whose
            ' value equals the ID.
            If myReader.Item("IDCentroDiCosto") Is DBNull.Value Then
                cmbCentriDiCosto.Text = Nothing
            Else
                cmbCentriDiCosto.SelectedValue = Convert.ToInt32(myReader.Item("IDCentroDiCosto"))
            End If

            txtTotVenduto.Text = FormatNumber(myReader.Item("TotaleVenduto"), SQL_intNumDecTotDoc, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            txtTotCosto.Text = FormatNumber(myReader.Item("TotaleCosto"), SQL_intNumDecTotDoc, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            txtTotRicavo.Text = FormatNumber(myReader.Item("TotaleRicavo"), SQL_intNumDecTotDoc, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            ' The margin percentage always uses two decimals with "%" appended, independent of
            ' SQL_intNumDecTotDoc; for example, 12.345 becomes 12.35% under en-US.
            txtTotPercRIcavo.Text = FormatNumber(myReader.Item("PercRicavo"), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault) & "%"

            '************************************************** ritenuta di acconto
            If myReader.Item("percRitAcconto") = 0 Then
                ' percRitAcconto is compared without a DBNull check, so the row must hold a
                ' number. Zero means no withholding tax: its inputs are disabled, the amount is
                ' shown as 0 and the share of the taxable base is reset to 100.
                opzRitenutaAcconto.Checked = 0
                opzRitenutaAcconto.BackColor = Color.Transparent
                txtPercRitAcconto.Enabled = False
                txtPercRitAccSuImp.Enabled = False
                lblRitAccontoSuImpon.Text = "Rit.Acconto (%) su Tot Impon."
                txtPercRitAcconto.Text = Nothing
                lblRitAccontoSuImpon.Enabled = False
                txtRitAccontoSuImp.Text = FormatNumber(0, SQL_intNumDecTotDoc, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                txtRitAccontoSuImp.Enabled = False
                txtPercRitAccSuImp.Text = 100
                lblNettoAPagare.Enabled = False
                txtNettoAPagare.Enabled = False
            Else
                ' A non-zero rate enables the withholding display and loads the withheld amount
                ' and the share of the taxable base from the row. NettoAPagare is written again
                ' with the same formatting as above.
                opzRitenutaAcconto.BackColor = Color.Lavender
                opzRitenutaAcconto.Checked = 1
                txtRitAccontoSuImp.Text = myReader.Item("RitAcconto")
                txtNettoAPagare.Text = FormatNumber(myReader.Item("NettoAPagare"), SQL_intNumDecTotDoc, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                txtPercRitAccSuImp.Text = myReader.Item("percSuImponRitAcc")
            End If

            ' ho aggiunto questo perchè inseriva come spesaa anche quando non c'è somma di importo E IVA inseriti in lblSpese
            If myReader.Item("DescrizioneSpesa") Is DBNull.Value OrElse VerificaLunghezzaNulla.Len2(myReader.Item("DescrizioneSpesa")) = 0 Then

                ' Null or zero-length descriptions, judged by Len2, leave the expense description
                ' empty.
                txtSpesa.Text = Nothing
            Else

                txtSpesa.Text = myReader.Item("DescrizioneSpesa")
            End If
            ' ho aggiunto questo perchè inseriva come spesaa anche quando non c'è somma di importo E IVA inseriti in lblSpese
            If myReader.Item("PrezzoSpesa") Is DBNull.Value OrElse VerificaLunghezzaNulla.Len2(myReader.Item("PrezzoSpesa")) = 0 Then

                ' A missing expense price counts as 0, so the computed expense tax below is also
                ' 0.
                decSpeseSpedizione = 0
            Else

                decSpeseSpedizione = myReader.Item("PrezzoSpesa")
            End If
            ' ho aggiunto questo perchè inseriva come spesaa anche quando non c'è somma di importo E IVA inseriti in lblSpese
            If myReader.Item("AliqIVASpesa") Is DBNull.Value OrElse VerificaLunghezzaNulla.Len2(myReader.Item("AliqIVASpesa")) = 0 Then

                ' A missing VAT rate for the expense counts as 0%.
                decAliqIVASpese = 0
            Else

                decAliqIVASpese = myReader.Item("AliqIVASpesa")
            End If

            If myReader.Item("IDSpesaDoc") Is DBNull.Value OrElse myReader.Item("IDSpesaDoc") = 0 Then
                ' 0 stands for "no expense record" in txtIdSpesa, for both null and 0 in the row.
                txtIdSpesa.Text = 0
            Else

                txtIdSpesa.Text = myReader.Item("IDSpesaDoc")
            End If


            Dim decImpostaSpese As Decimal
            ' The expense tax is price times rate over 100. For example, 50.00 at 22 gives 50 × 22
            ' / 100 = 11.00.
            decImpostaSpese = CDec(decSpeseSpedizione * decAliqIVASpese / 100)

            ' Set to False while the expense and discount boxes are filled, and back to True after
            ' them. Any handler that tests bitAvviaFiltro sees False during these assignments.
            bitAvviaFiltro = False
            txtAliqIvaSpesa.Text = FormatNumber(decAliqIVASpese, SQL_intNumDecTotDoc, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            txtImportoSpese.Text = FormatNumber(decSpeseSpedizione, SQL_intNumDecTotDoc, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            txtImpostaSpesa.Text = FormatNumber(decImpostaSpese, SQL_intNumDecTotDoc, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

            ' A null or empty discount is shown as 0 formatted with the document's total decimals.
            If myReader.Item("Sconto") Is DBNull.Value OrElse VerificaLunghezzaNulla.Len2(myReader.Item("Sconto")) = 0 Then

                txtScontoTot.Text = FormatNumber(0, SQL_intNumDecTotDoc, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

            Else

                txtScontoTot.Text = FormatNumber(myReader.Item("Sconto"), SQL_intNumDecTotDoc, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

            End If

            bitAvviaFiltro = True

            ' The note columns are assigned with no DBNull check, so they must hold a value.
            txtNoteGeneriche.Text = myReader.Item("NoteGeneriche")
            cmbNotePieDiPagina.Text = myReader.Item("NotePieDiPagina")

            '*******************  TIPO SOGGETTO
            txtIDTipologiaSoggetto.Text = myReader.Item("IDTipologiaNominativo")
            ' The subject type ID and contact type come straight from the document row, not from
            ' the customer registry.
            txtTipoContatto.Text = myReader.Item("TipoContatto")
            ' *******************************

            '****************** DATI DESTINATARIO

            txtRagSoc_D.Text = myReader.Item("RagSociale_Nominativo").ToString
            ' The recipient's main data is taken from the document row. ToString turns nulls into
            ' empty strings.
            txtIndirizzo_D.Text = myReader.Item("Indirizzo").ToString
            txtCittà_D.Text = myReader.Item("Città").ToString
            txtProvincia_D.Text = myReader.Item("Provincia").ToString
            txtCap_D.Text = myReader.Item("Cap").ToString
            cmbNazione_D.Text = myReader.Item("Nazione").ToString
            ' The country description, passed through Mod_FunzioniSQL.Apici, is matched against
            ' Descrizione to find CodISO. That code fills the committente country box.
            Dim StrNazioneDestinat As String = Trim(cmbNazione_D.Text)
            Dim Str_CodNAzione_Dest As String
            Str_CodNAzione_Dest = Trim(cl.sqlScalar_str("SELECT CodISO FROM Tab_CodiciISOStati WHERE Descrizione ='" & Mod_FunzioniSQL.Apici(StrNazioneDestinat) & "'"))
            txtCodNazione_Committente.Text = Str_CodNAzione_Dest

            Dim intIDClie As Integer
            ' The ID is taken back from txtIDAnagrafica, which was filled from intIDCliente above.
            ' An empty box gives 0.
            If VerificaLunghezzaNulla.Len2(txtIDAnagrafica.Text) = 0 Then
                intIDClie = 0
            Else
                intIDClie = txtIDAnagrafica.Text
            End If

            ' campo 1.4.1.1
            txtCodiceDestinatario.Text = Trim(cl.sqlScalar_str("SELECT CodUfficioPA FROM ANAGRAFICA WHERE IDAnagrafica ='" & intIDClie & "'").ToString)
            txtPEC.Text = Trim(cl.sqlScalar_str("SELECT PEC FROM ANAGRAFICA WHERE IDAnagrafica ='" & intIDClie & "'").ToString)

            ' VAT number and tax code come from the document row, so they keep the values saved
            ' with the document.
            txtPIVA_D.Text = myReader.Item("Piva").ToString
            txtCF_D.Text = myReader.Item("CodiceFiscale").ToString

            If myReader.Item("Denominazione_D2") Is DBNull.Value OrElse VerificaLunghezzaNulla.Len2(myReader.Item("Denominazione_D2")) = 0 Then

                ' The second address fields are cleared when null or of zero length.
                txtRagSociale_D2.Text = ""
            Else

                txtRagSociale_D2.Text = myReader.Item("Denominazione_D2")
            End If

            If myReader.Item("Indirizzo_D2") Is DBNull.Value OrElse VerificaLunghezzaNulla.Len2(myReader.Item("Indirizzo_D2")) = 0 Then

                txtIndirizzo_D2.Text = ""
            Else

                txtIndirizzo_D2.Text = myReader.Item("Indirizzo_D2")
            End If

            If myReader.Item("Città_D2") Is DBNull.Value OrElse VerificaLunghezzaNulla.Len2(myReader.Item("Città_D2")) = 0 Then

                txtCittà_D2.Text = ""
            Else

                txtCittà_D2.Text = myReader.Item("Città_D2")
            End If

            If myReader.Item("Provincia_D2") Is DBNull.Value OrElse VerificaLunghezzaNulla.Len2(myReader.Item("Provincia_D2")) = 0 Then

                txtProvincia_D2.Text = ""
            Else

                txtProvincia_D2.Text = myReader.Item("Provincia_D2")
            End If

            ' Cap_D2 and Nazione_D2 are checked only for DBNull; an empty string is copied as it
            ' is.
            If Not myReader.Item("Cap_D2") Is DBNull.Value Then
                txtCap_D2.Text = myReader.Item("Cap_D2")
            Else
                txtCap_D2.Text = ""
            End If

            If Not myReader.Item("Nazione_D2") Is DBNull.Value Then

                cmbNazione_D2.Text = myReader.Item("Nazione_D2")
            Else

                cmbNazione_D2.Text = Nothing
            End If

            '*************************************************** dati veicoli clienti
            If Not myReader.Item("IDVeicoloCliente") Is DBNull.Value Then

                ' Vehicle fields: each one is cleared when its column is null and copied
                ' otherwise.
                txtIDVeicoloCliente.Text = myReader.Item("IDVeicoloCliente")
            Else

                txtIDVeicoloCliente.Text = Nothing
            End If

            If Not myReader.Item("Marca") Is DBNull.Value Then

                cmbMarca.Text = myReader.Item("Marca")
            Else

                cmbMarca.Text = Nothing
            End If


            If Not myReader.Item("ModelloAutomezzo") Is DBNull.Value Then

                txtModelloAuto.Text = myReader.Item("ModelloAutomezzo")
            Else

                txtModelloAuto.Text = Nothing
            End If


            If Not myReader.Item("Targa") Is DBNull.Value Then

                txtTarga.Text = myReader.Item("Targa")
            Else

                txtTarga.Text = Nothing
            End If

            If Not myReader.Item("KmPercorsi") Is DBNull.Value Then

                txtKMPercorsi.Text = myReader.Item("KmPercorsi")
            Else

                txtKMPercorsi.Text = Nothing
            End If

            If Not myReader.Item("Telaio") Is DBNull.Value Then

                txtTelaio.Text = myReader.Item("Telaio")
            Else

                txtTelaio.Text = Nothing
            End If

            '*************************************************** FINE dati veicoli clienti

            '*********** su questi campi mettere un parametro per il copia incolla del mittente


            Select Case intTipoDocumento

                ' Transport data is loaded only for types 1, 2 and 9; for other types these
                ' controls keep their earlier contents.
                Case 1, 2, 9

                    '*****  ora di trasporto

                    If myReader.Item("OraTrasporto") Is DBNull.Value Then

                        txtOraTrasporto.Text = Nothing
                    Else

                        txtOraTrasporto.Text = myReader.Item("OraTrasporto")
                    End If


                    ' Carrier mode, transport reason and terms are read without DBNull checks.
                    cmbAMezzo.Text = myReader.Item("SpedizioneMezzo")
                    cmbCausale.Text = myReader.Item("CausaleTrasporto")
                    cmbPorto.Text = myReader.Item("Porto")

                    ' When a transport-sheet record exists for the document,
                    ' CaricaDatiInskTrasporto fills the carrier data. Otherwise only the carrier
                    ' name is taken from the row.
                    If SQL_verEsistIDDocInTAb_SkTrasporto(intIDDocumento) = True Then
                        Call CaricaDatiInskTrasporto(intIDDocumento)
                    Else
                        txtVettore.Text = myReader.Item("Vettore")
                    End If


                    cmbAspetto.Text = myReader.Item("ColliAspetto")
                    txtNumColli.Text = myReader.Item("ColliNum")
                    txtPeso.Text = myReader.Item("Peso")

                    ' A null transport date leaves the picker unchanged rather than clearing it.
                    If Not myReader.Item("DataTrasporto") Is DBNull.Value Then
                        dteInizioTrasporto.Text = myReader.Item("DataTrasporto")
                    End If

                    ' ToString maps null free-text fields to empty strings.
                    txtLibero1.Text = myReader.Item("Libero1").ToString
                    txtLibero2.Text = myReader.Item("Libero2").ToString
                    txtLibero3.Text = myReader.Item("Libero3").ToString

            End Select

            ' Null and 0 both give 0 with an empty combo. The resulting ID is then passed to
            ' aggiornaCodificaPagamentiInFattElettronica.
            Dim idModalitaPagam As Integer
            If myReader.Item("IDModPagamento") Is DBNull.Value OrElse myReader.Item("IDModPagamento") = 0 Then
                cmbPagamento.Text = Nothing
                idModalitaPagam = 0
            Else

                idModalitaPagam = myReader.Item("IDModPagamento")
                cmbPagamento.SelectedValue = idModalitaPagam
            End If


            '******************** se ci sono dei pagamenti di acconto inseriti, nei quali il cliente versa parte delle somme 
            'dovute (prima dell'emissione della fatttura, quindi pagamento relativo ad egalatura anticipata
            '******************************************************************************************************************************************
            Call aggiornaCodificaPagamentiInFattElettronica(idModalitaPagam)

            '******************************************************      TAB_ELENCO_FATT_PA
            Call LeggiDatiInTabElencoFatturePA(intIDDocumento)

            ' The customer payments are filtered by document ID and type, after the payment method
            ' has been set above.
            Call FiltraPagamentiCliente(intIDDocumento, intTipoDocumento)



            ' A null Acconto leaves txtAcconto with its previous text.
            If myReader.Item("Acconto") Is DBNull.Value Then

            Else

                txtAcconto.Text = FormatNumber(myReader.Item("Acconto"), SQL_intNumDecTotDoc, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            End If

            txtSaldato.Text = FormatNumber(myReader.Item("TotaleSaldato"), SQL_intNumDecTotDoc, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            txtDaSaldare.Text = FormatNumber(myReader.Item("TotaleSaldoResiduo"), SQL_intNumDecTotDoc, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            ' The payment total mirrors NettoAPagare, the same value shown in the totals area.
            txtTotImportoPagamento.Text = FormatNumber(myReader.Item("NettoAPagare"), SQL_intNumDecTotDoc, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)


            ' Null-tolerant helpers: DbBoolean gives a Boolean, and ToNullableDate gives an empty
            ' Nullable for a missing settlement date.
            Dim blnDocPagato As Boolean = DbBoolean(myReader.Item("Pagato"))
            Dim DTDataSaldoDoc As DateTime? = ToNullableDate(myReader.Item("DataSaldoDoc"))

            '*******  VISUALIZZAZIONE A VIDEO DELLO STATO PAGATO DEL DOCUMENTO

            If blnDocPagato = True Then
                ' Paid documents get a green panel and a visible link for changing the date.
                ' Unpaid ones get a salmon panel with the link hidden. In both cases a stored date
                ' is shown as dd/MM/yyyy.
                opzDocSaldato.Checked = True
                panInfoPagDoc.BackColor = Color.LightGreen
                If DTDataSaldoDoc.HasValue Then
                    txtDataSaldoDoc.Text = DTDataSaldoDoc.Value.ToString("dd/MM/yyyy")
                Else
                    txtDataSaldoDoc.Clear()
                End If
                linkModDataSaldoDoc.Visible = True
            Else
                opzDocSaldato.Checked = False
                panInfoPagDoc.BackColor = Color.Salmon
                If DTDataSaldoDoc.HasValue Then
                    txtDataSaldoDoc.Text = DTDataSaldoDoc.Value.ToString("dd/MM/yyyy")
                Else
                    txtDataSaldoDoc.Clear()
                End If
                linkModDataSaldoDoc.Visible = False
            End If

            '*******************************************   sezione AGENTI

            If myReader.Item("IDAgente") = 0 Then

                ' IDAgente is compared without a DBNull check. 0 means no agent, and commissions
                ' are not loaded.
                intIDAgente = 0

                txtAgenteInModifica.Text = Nothing
                txtIDAgente.Text = intIDAgente

            Else

                intIDAgente = myReader.Item("IDAgente")

                ' The agent's name is looked up by ID, and commissions are loaded for this
                ' document and type.
                txtAgenteInModifica.Text = SQL_RicavaNominativoXID(intIDAgente)
                txtIDAgente.Text = intIDAgente

                Call SQL_RicavaProvvigioni(intIDAgente, intIDDocumento, intTipoDocumento)
            End If

            '****************************************************************************
            '********************************** REPARTO BANCHE *********************************
            '****************************************************************************
            If myReader.Item("IDBanca") Is DBNull.Value Then ' non ci può essere null il sistema lo mette automaticamente

                ' A null bank ID falls back to the company's default bank.
                Call BancaPredefinitaAzienda()

            Else
                intIDBanca = myReader.Item("IDBanca")
                ' The bank details are loaded for the stored IDBanca.
                Call DatiBancaPerIDBanca(intIDBanca)

            End If
            '******************************************    FINE BANCHE


            If myReader.Item("DocConPrzIvati") Is DBNull.Value Then
                ' A null value means prices without VAT.
                opzInsPrzIvato.Checked = 0
            Else
                opzInsPrzIvato.Checked = myReader.Item("DocConPrzIvati")
            End If

            ' Runs after the checkbox holds the stored value.
            Call SelezionaIvatoNonIvato()


            ' in alto devo filtrare per clienti. in mezzo filtrare per le voci dettaglio documento

            '*************************************************************************************************************
            '**********************************************   QUI INIZIA IL DETTAGLIO, SUL DGV ***************************
            Call SQLvisDettDocCaricato(intIDDocumento)
            ' Both grid formatting calls run after SQLvisDettDocCaricato has loaded the document's
            ' detail lines.
            Call FormattaDGCelleLottiEScadenze()

            Call FormattaDGCelleImporto()

            '*************************************************************************************************************
            Call FiltraDocInclusi(intIDDocumento, intTipoDocumento)

            '************************************************************  CARICA ALL'AVVIO DOCUMENTI ALLEGATI
            Call Tab_FileAllegati()
        End While
        End Using

        ' Runs after the loop, once the customer ID is final. Changed registry data shows the
        ' warning panel with Timer1 running and hides the update button. Unchanged data hides the
        ' panel, stops the timer and shows the button.
        If intIDCliente <> 0 Then ' c'è ma non è attivato il DGV
            If DatiAnagraficaModificati(intIDCliente) = True Then
                pan_AggiornaDatiAnagrafici.Visible = True
                Timer1.Start()
                btnAggiornaDatiAnagrafici.Visible = False
            Else
                pan_AggiornaDatiAnagrafici.Visible = False
                Timer1.Stop()
                btnAggiornaDatiAnagrafici.Visible = True
            End If
        End If

        ' Open items are filtered even when intIDCliente is 0.
        Call FiltraPartiteAperte(intIDCliente, False)

    End Sub


End Class
