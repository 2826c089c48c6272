' Loads one ANAGRAFICA record into the form's controls and writes them back, either inserting a
' new record or updating the current one; it also deletes records and handles a few buttons whose
' effect is immediate. FIltraDatiAnagrafica fills the fields and turns linked IDs into
' descriptions through CaricaIDEDescrizione, CaricaCentroDiCosto and CaricaDestinazione, then sets
' Registra = False so later saves update. InserisciModificaNominativo validates the form and
' checks that the code is unique. For a new record it inserts through ScriviNominativo(True) and
' reads back the new ID. It then saves the bank and the destination, and writes the record again
' so their IDs reach ANAGRAFICA. The shared state is intIDAnagrafica, intIDTipoContatto and
' Registra, plus module fields that hold columns with no control on the form.
Partial Public Class FrmAnagrafiche
    Inherits System.Windows.Forms.Form

#Region "CARICAMENTO NOMINATIVO"

    ''' <summary>
    ''' Mostra il nominativo intIDAnag: campi anagrafici, banca predefinita, destinazione predefinita,
    ''' descrizioni di pagamento, porto, spedizione, vettore, agente e centro di costo. La maschera passa
    ''' in modifica (Registra = False) e la scheda visibile carica i propri dati.
    ''' </summary>
    Public Sub FIltraDatiAnagrafica(ByVal intIDAnag As Integer)

        ' The filter is appended to the query built by SQL_DSAnagrafica; only the first returned
        ' row is used below.
        Dim ds As DataSet = SQL_DSAnagrafica(" AND IDAnagrafica = '" & intIDAnag & "'")
        If ds.Tables(0).Rows.Count = 0 Then
            MessageBoxAutoClose.Show("Nominativo non trovato!", "attenzione")
            Exit Sub
        End If

        ' The previous record's values are cleared first, so a column that comes back empty here
        ' does not keep the old value. bitCaricamentoInCorso stays True only while the controls
        ' are filled from the row.
        PulisciCampi()
        bitCaricamentoInCorso = True

        intIDAnagrafica = intIDAnag
        ' From here on, InserisciModificaNominativo updates this ID instead of inserting a new
        ' record.
        Registra = False

        With ds.Tables(0).Rows(0)
            'il tipo contatto del record prevale su quello impostato dal chiamante
            If DbInteger(.Item("TipoContatto")) <> 0 Then intIDTipoContatto = DbInteger(.Item("TipoContatto"))

            lblIDAnagrafica.Text = intIDAnagrafica
            txtRicerca.Text = SafeText(.Item("DescrizioneNominativo"))
            txtCodCliente.Text = SafeText(.Item("Codice"))
            txtRagSocialeCL.Text = SafeText(.Item("RagSociale"))
            txtCognome.Text = SafeText(.Item("Cognome"))
            txtNome.Text = SafeText(.Item("Nome"))
            txtDataNascita.Text = SafeText(.Item("DataDiNascita"))
            txtLuogoDiNascita.Text = SafeText(.Item("ComuneNascita"))
            txtPIVACL.Text = SafeText(.Item("Piva"))
            txtCFCL.Text = SafeText(.Item("CodiceFiscale"))
            txtIndirizzoCL.Text = SafeText(.Item("Indirizzo"))
            txtCAPCL.Text = SafeText(.Item("Cap"))
            txtCittà.Text = SafeText(.Item("Città"))
            txtPrCL.Text = SafeText(.Item("Provincia"))
            txtNazione.Text = SafeText(.Item("Nazione"))
            txtTelefonoCL.Text = SafeText(.Item("Telefono"))
            txtCellulareCL.Text = SafeText(.Item("Cellulare"))
            txtFaxCL.Text = SafeText(.Item("Fax"))
            txtEmailCL.Text = SafeText(.Item("Email"))
            txtPEC.Text = SafeText(.Item("PEC"))
            txtSitoWebCL.Text = SafeText(.Item("SitoWeb"))
            txtRifPersona.Text = SafeText(.Item("RiferimentoPersona"))
            txtNoteGeneriche.Text = SafeText(.Item("Note"))
            txtCodUfficioPA.Text = SafeText(.Item("CodUfficioPA"))
            chkClientePA.Checked = DbBoolean(.Item("bitClientePA"))
            cbdisabilita.Checked = DbBoolean(.Item("bitDisabilita"))
            ' The legal-nature ID is kept as plain text; ScriviNominativo turns it back into an
            ' integer with DbInteger.
            tstIDNaturaGiuridica.Text = DbInteger(.Item("IDNaturaGiuridica"))
            cmbTipoDocIdentità.Text = SafeText(.Item("TipoDocIdentità"))
            txtNDocIdentità.Text = SafeText(.Item("NumDocIdentità"))

            opzCliente.Checked = DbBoolean(.Item("bitCliente"))
            opzFornitore.Checked = DbBoolean(.Item("bitFornitore"))

            ' Discounts and credit limit are shown with two decimals in the current culture, so a
            ' Sconto of 5 shows as 5 with two zero decimals. ScriviNominativo parses them back
            ' with DbDecimal.
            txtScontoDoc.Text = FormatNumber(DbDecimal(.Item("Sconto")), 2)
            txtSc1.Text = FormatNumber(DbDecimal(.Item("Sconto1")), 2)
            txtSc2.Text = FormatNumber(DbDecimal(.Item("Sconto2")), 2)
            txtSc3.Text = FormatNumber(DbDecimal(.Item("Sconto3")), 2)
            txtFido.Text = FormatNumber(DbDecimal(.Item("Fido")), 2)
            ckboxAttivaFido.Checked = DbBoolean(.Item("bitAttivaFido"))
            opzIvaSospesa.Checked = DbBoolean(.Item("IvaSospesa"))
            ' The column is an integer and only 1 ticks the box; ScriviNominativo writes back 1 or
            ' 0.
            opzDataProduzLotto.Checked = (DbInteger(.Item("ModDataProdLotto")) = 1)

            ' SelezionaInCombo leaves the combo empty both for 0 and for an ID that is not in its
            ' list.
            SelezionaInCombo(cmbTipoListino, DbInteger(.Item("Listino")))
            SelezionaInCombo(cmbTipologiaSoggetto, DbInteger(.Item("IDTipologia")))
            SelezionaInCombo(cmbCategNominativo, DbInteger(.Item("IDcategoriaCliente")))

            ' The combo is enabled only when the option is ticked. ScriviNominativo reads the IVA
            ' code only in that case, so a selection in a disabled combo is saved as 0.
            opzSelezionaIVA.Checked = DbBoolean(.Item("SelezionataIVA"))
            CmbSelezionaIva.Enabled = opzSelezionaIVA.Checked
            SelezionaInCombo(CmbSelezionaIva, DbInteger(.Item("IDCodiceIVA")))

            ' Each loader puts the ID in its text box and looks up the description; an ID of 0
            ' clears both boxes without querying.
            CaricaModalitaPagamento(DbInteger(.Item("IDModPagamento")))
            CaricaPorto(DbInteger(.Item("IDPorto")))
            CaricaSpedizione(DbInteger(.Item("IDSpedizionaAMezzo")))
            CaricaVettore(DbInteger(.Item("IDVettore")))
            CaricaAgente(DbInteger(.Item("IDAgenteAssociato")))
            CaricaCentroDiCosto(SafeText(.Item("CodCentroDiCosto")))

            'banca: i dati di ANAGRAFICA, completati da BIC e codice SIA della banca registrata
            txtIDBanca.Text = DbInteger(.Item("IDBanca"))
            txtBancaPredefinita.Text = SafeText(.Item("Banca"))
            txtABI.Text = SafeText(.Item("ABI"))
            txtCAB.Text = SafeText(.Item("CAB"))
            txtCCNum.Text = SafeText(.Item("CCNum"))
            txtCIN.Text = SafeText(.Item("CIN"))
            txtIBAN.Text = SafeText(.Item("IBAN"))
            ' BIC and SIA code are not ANAGRAFICA columns; they are read from TabBanche only when
            ' a bank ID is present, otherwise they are not touched here.
            If DbInteger(.Item("IDBanca")) <> 0 Then
                txtBIC.Text = cl.sqlScalar_str("SELECT BIC FROM TabBanche WHERE IDBanca = '" & DbInteger(.Item("IDBanca")) & "'")
                txtCodiceSIA.Text = cl.sqlScalar_str("SELECT CodiceSIA FROM TabBanche WHERE IDBanca = '" & DbInteger(.Item("IDBanca")) & "'")
            End If

            ' CaricaDestinazione clears the destination fields before the lookup, so a 0 or
            ' unknown ID leaves them empty.
            CaricaDestinazione(DbInteger(.Item("IDDestinazionePred")))

            'campi senza controllo nella maschera
            strIDStatoCivile = SafeText(.Item("IDStatoCivile"))
            ' These values are not shown on the form, but ScriviNominativo passes them back
            ' unchanged, so a save keeps what was loaded here.
            strTelefono2 = SafeText(.Item("Telefono2"))
            valProvvigione = DbDecimal(.Item("Provvigione"))
            strAffidabilita = SafeText(.Item("Affidabilita"))
            valCreditoIniziale = DbDecimal(.Item("CreditoIniziale"))
            strPasswordWeb = SafeText(.Item("PasswordWeb"))
        End With

        bitCaricamentoInCorso = False

        ' This runs after the loading flag is lowered, on the values just filled in.
        VerificaPivaECodFiscale()

        btnRegistraCL.Text = "Modifica"

        ' The navigation list is positioned on this ID, then the visible tab loads its own data
        ' for it.
        CaricaElencoNavigazione(intIDAnagrafica)
        CaricaDatiScheda()

    End Sub

    ''' <summary>
    ''' Sceglie la voce con il valore indicato; con 0 o valore assente la tendina resta vuota.
    ''' </summary>
    Sub SelezionaInCombo(ByVal cmb As ComboBox, ByVal intValore As Integer)
        ' 0 is treated as "no value", so the combo is cleared without searching its list.
        If intValore = 0 Then
            cmb.SelectedIndex = -1
            Exit Sub
        End If
        ' If no list item has this value, SelectedValue stays Nothing; the next line then forces
        ' an empty selection. For example, an ID missing from the list gives SelectedIndex -1.
        cmb.SelectedValue = intValore
        If cmb.SelectedValue Is Nothing Then cmb.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Valore della voce scelta, 0 se la tendina è vuota.
    ''' </summary>
    Function ValoreCombo(ByVal cmb As ComboBox) As Integer
        ' Both checks make an empty combo return 0, the same "no value" that SelezionaInCombo
        ' accepts, so a load followed by a save keeps 0 unchanged.
        If cmb.SelectedIndex < 0 OrElse cmb.SelectedValue Is Nothing Then Return 0
        Return DbInteger(cmb.SelectedValue)
    End Function

    ''' <summary>
    ''' Mette l'ID in txtID e la descrizione letta con strSqlDescrizione (che termina con il confronto
    ''' dell'ID) in txtDescrizione; con ID 0 svuota entrambi.
    ''' </summary>
    Sub CaricaIDEDescrizione(ByVal txtID As TextBox, ByVal txtDescrizione As TextBox, ByVal intID As Integer, ByVal strSqlDescrizione As String)
        ' An ID of 0 means "none", so both boxes are emptied and no query runs.
        If intID = 0 Then
            txtID.Text = Nothing
            txtDescrizione.Text = Nothing
        Else
            txtID.Text = intID
            ' The caller's SQL ends with "=", and the ID is appended in quotes, giving for example
            ' "... WHERE IDPorto = '3'". Trim removes padding from the stored description.
            txtDescrizione.Text = Trim(cl.sqlScalar_str(strSqlDescrizione & " '" & intID & "'"))
        End If
    End Sub

    Sub CaricaModalitaPagamento(ByVal intIDModPag As Integer)
        ' A one-line wrapper: the table and key column are the only things that differ between
        ' these loaders.
        CaricaIDEDescrizione(txtIDModPagamento, txtModPagamento, intIDModPag, "SELECT Descrizione FROM TabModalitaPagamento WHERE IDModPagamento =")
    End Sub

    Sub CaricaPorto(ByVal intIDPorto As Integer)
        CaricaIDEDescrizione(txtIDPorto, txtPorto, intIDPorto, "SELECT Descrizione FROM TAbePorto WHERE IDPorto =")
    End Sub

    Sub CaricaSpedizione(ByVal intIDAMezzo As Integer)
        CaricaIDEDescrizione(txtIDSpedizione, txtSpedizioneAMezzo, intIDAMezzo, "SELECT Descrizione FROM TabeAmezzo WHERE IDAMezzo =")
    End Sub

    'vettori e agenti sono nominativi di ANAGRAFICA
    Sub CaricaVettore(ByVal intIDVettore As Integer)
        CaricaIDEDescrizione(txtIDVettore, txtVettore, intIDVettore, "SELECT DescrizioneNominativo FROM ANAGRAFICA WHERE IDAnagrafica =")
    End Sub

    ''' <summary>
    ''' This uses the same ANAGRAFICA lookup as CaricaVettore; only the target text boxes differ.
    ''' </summary>
    Sub CaricaAgente(ByVal intIDAgente As Integer)
        CaricaIDEDescrizione(txtIDAgente, txtAgente, intIDAgente, "SELECT DescrizioneNominativo FROM ANAGRAFICA WHERE IDAnagrafica =")
    End Sub

    Sub CaricaCentroDiCosto(ByVal strCodice As String)
        ' The code itself is shown trimmed; an empty code clears the description and skips the
        ' lookup.
        txtCodiceCentroDiCOsto.Text = Trim(strCodice)
        If Len2(strCodice) = 0 Then
            txtDescrizioneCentrDICosto.Text = Nothing
        Else
            ' Centre codes are looked up in TabRifCodici under the object CentriCosto; the trimmed
            ' code goes through Apici before it is quoted.
            txtDescrizioneCentrDICosto.Text = Trim(cl.sqlScalar_str("SELECT Descrizione FROM TabRifCodici WHERE Oggetto ='CentriCosto' AND Codice = '" & Apici(Trim(strCodice)) & "'"))
        End If
    End Sub

    ''' <summary>
    ''' Destinazione merce predefinita del nominativo (tabella DestinazioneMerce).
    ''' </summary>
    Sub CaricaDestinazione(ByVal intIDDest As Integer)
        ' Every destination field is cleared first, so each early exit below leaves an empty
        ' destination.
        txtIDDestPredef.Text = Nothing
        txtDest_Denominazione.Text = Nothing
        txtDest_Indirizzo.Text = Nothing
        txtDest_CAP.Text = Nothing
        txtDest_Città.Text = Nothing
        txtDest_Prov.Text = Nothing
        txtDest_Stato.Text = Nothing
        txtDest_Tel1.Text = Nothing
        txtDest_Tel2.Text = Nothing
        txtDest_Fax.Text = Nothing
        cmbTipoDestinazione.SelectedIndex = -1
        If intIDDest = 0 Then Exit Sub

        Dim ds As DataSet = SQL_DSDestinazioneMerce("WHERE IDDestinazione = '" & intIDDest & "'", Nothing)
        If ds.Tables(0).Rows.Count = 0 Then Exit Sub
        With ds.Tables(0).Rows(0)
            ' The ID box is filled only when the row exists. If the ID is not found,
            ' RegistraDestinazionePredefinita sees an empty box on the next save and inserts a new
            ' destination.
            txtIDDestPredef.Text = intIDDest
            txtDest_Denominazione.Text = SafeText(.Item("SocietàCL2"))
            txtDest_Indirizzo.Text = SafeText(.Item("Indirizzo2"))
            txtDest_CAP.Text = SafeText(.Item("CAP2"))
            txtDest_Città.Text = SafeText(.Item("Città2"))
            txtDest_Prov.Text = SafeText(.Item("Provincia2"))
            txtDest_Stato.Text = SafeText(.Item("Nazione2"))
            txtDest_Tel1.Text = SafeText(.Item("Telefono"))
            txtDest_Tel2.Text = SafeText(.Item("Telefono2"))
            txtDest_Fax.Text = SafeText(.Item("Fax"))
            cmbTipoDestinazione.Text = SafeText(.Item("TipoDestinazione"))
        End With
    End Sub

#End Region

#Region "REGISTRAZIONE / MODIFICA"

    ''' <summary>
    ''' Un nominativo senza Ragione Sociale e senza Cognome/Nome non si registra.
    ''' </summary>
    Public Function verificaInserimento() As Boolean
        ' Any single non-empty field among Ragione Sociale, Cognome and Nome passes, so a record
        ' with only Nome filled is accepted.
        If Len2(txtRagSocialeCL.Text) = 0 AndAlso Len2(txtCognome.Text) = 0 AndAlso Len2(txtNome.Text) = 0 Then
            MessageBoxAutoClose.Show("ATTENZIONE: Inserire la Ragione Sociale oppure Cognome e Nome.", "errore")
            ' The Anagrafica tab is brought forward before focusing, so the focused box is
            ' visible.
            SelezionaScheda(TabAnagrafica, PanelAnagrafica)
            txtRagSocialeCL.Focus()
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Descrizione con cui il nominativo compare negli elenchi e nei documenti: la Ragione Sociale,
    ''' oppure Cognome e Nome per le persone fisiche.
    ''' </summary>
    Function DescrizioneNominativo() As String
        ' A Ragione Sociale always wins over Cognome and Nome.
        If Len2(txtRagSocialeCL.Text) <> 0 Then Return Trim(txtRagSocialeCL.Text)
        ' The outer Trim drops the joining space when one part is empty: Cognome "X" with an empty
        ' Nome gives "X".
        Return Trim(Trim(txtCognome.Text) & " " & Trim(txtNome.Text))
    End Function

    Private Sub btnRegistraCL_Click(sender As Object, e As EventArgs) Handles btnRegistraCL.Click
        InserisciModificaNominativo()
    End Sub

    ''' <summary>
    ''' Registra un nuovo nominativo (Registra = True) o modifica quello corrente. Un nuovo nominativo
    ''' è soggetto al limite della versione demo. Banca e destinazione predefinite si scrivono nelle
    ''' proprie tabelle dopo il nominativo, poi i loro ID tornano in ANAGRAFICA. Restituisce True se il
    ''' nominativo è stato registrato.
    ''' </summary>
    Public Function InserisciModificaNominativo() As Boolean

        ' Validation comes first, so nothing is written and no code check runs for an empty
        ' nominativo.
        If verificaInserimento() = False Then Return False

        Dim strIDAnagEsclusa As String = Nothing
        ' When editing, the current ID is excluded, so the record's own code does not count as a
        ' duplicate. For a new record nothing is excluded.
        If Registra = False Then strIDAnagEsclusa = Convert.ToString(intIDAnagrafica)

        ' The insert limit is checked only for new records; edits are never blocked by it.
        If Registra = True Then
            ' controllo del numero massimo di nominativi inseribili nella versione Demo
            If ModSQL_ANAGRAFICA.LimiteMaxInserimentoSuperatoAnagrafica() = True Then
                MessageBox.Show("Hai superato il limite massimo di inserimento per la versione DEMO" & vbCrLf &
                "Per acquistare la versione completa contattare EvralixSoftware " & vbCrLf &
                "email: info@softwarehouse.example" &
                "sito web: http://www.softwarehouse.example", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' A failure to open the page is ignored, so the function still returns False
                ' normally.
                Try
                    System.Diagnostics.Process.Start("http://www.softwarehouse.example")
                Catch ex As Exception

                End Try
                Return False
            End If
        End If

        ' The trimmed code must be unique within the current contact type.
        If SQL_VerEsistenzaCodAnagrafica(Trim(txtCodCliente.Text), intIDTipoContatto, strIDAnagEsclusa) = True Then
            MessageBoxAutoClose.Show("Codice Nominativo esistente!", "attenzione")
            txtCodCliente.Focus()
            Return False
        End If

        ' bitNuovo records that this call inserted, because Registra is reset below and can no
        ' longer tell.
        Dim bitNuovo As Boolean = False
        Try
            Me.Cursor = Cursors.WaitCursor

            If Registra = True Then
                ' After the insert, SQL_UltimoIDAnagrafica gives the ID that the bank and
                ' destination rows are tied to below. It must return the row just written, for the
                ' same contact type.
                ScriviNominativo(True)
                intIDAnagrafica = SQL_UltimoIDAnagrafica(intIDTipoContatto)
                lblIDAnagrafica.Text = intIDAnagrafica
                'da qui in poi un nuovo salvataggio modifica questo nominativo invece di inserirne un altro
                bitNuovo = True
                Registra = False
            End If

            ' Both steps need intIDAnagrafica, so they run after the insert. They can fill
            ' txtIDBanca and txtIDDestPredef with newly created IDs.
            RegistraBancaPredefinita()
            RegistraDestinazionePredefinita()

            'la seconda scrittura porta in ANAGRAFICA gli ID di banca e destinazione appena registrati
            ScriviNominativo(False)

            ' Grid attachments are saved only for a new record. On edit, the category is
            ' propagated to the documents instead.
            If bitNuovo = True Then
                RegistraAllegatiInGriglia()
                MessageBoxAutoClose.Show("Registrazione nominativo effettuata!", "info")
            Else
                ' ValoreCombo gives 0 when no category is chosen, and that 0 is what gets
                ' propagated.
                AggiornaIdCategoriainTabDocumenti(intIDAnagrafica, ValoreCombo(cmbCategNominativo))
                MessageBoxAutoClose.Show("Modifica nominativo effettuata!", "info")
            End If

            btnRegistraCL.Text = "Modifica"
            ' The search box shows the description exactly as it was saved.
            txtRicerca.Text = DescrizioneNominativo()
            CaricaElencoNavigazione(intIDAnagrafica)

        Catch ex As Exception
            ' If the insert already succeeded before the error, Registra is False and
            ' intIDAnagrafica is set, so a retry updates that record instead of inserting it
            ' again.
            MessageBox.Show("Errore in: Sub InserisciModificaNominativo" & vbNewLine & ex.Message, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        Finally
            ' The cursor is reset on every path through the Try, including the error return.
            Me.Cursor = Cursors.Default
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Scrive i campi della maschera in ANAGRAFICA: con bitNuovo = True inserisce un nuovo record
    ''' (SQL_RegistraNominativo), altrimenti aggiorna intIDAnagrafica (SQL_ModificaNominativo).
    ''' </summary>
    Sub ScriviNominativo(ByVal bitNuovo As Boolean)

        ' A partly typed date is dropped: only a fully completed mask is written, otherwise an
        ' empty string.
        Dim strDataNascita As String = ""
        If txtDataNascita.MaskCompleted Then strDataNascita = txtDataNascita.Text

        ' With the IVA option off, code 0 and an empty description are written.
        Dim intIDCodIva As Integer = 0
        Dim strDescrIva As String = ""
        If opzSelezionaIVA.Checked Then
            intIDCodIva = ValoreCombo(CmbSelezionaIva)
            strDescrIva = Trim(CmbSelezionaIva.Text)
        End If

        Dim intModDataProdLotto As Integer = 0
        If opzDataProduzLotto.Checked Then intModDataProdLotto = 1

        ' The insert and update calls take the same argument list in the same order, and the
        ' update has the ID first. A new field must be added to both.
        If bitNuovo Then
            SQL_RegistraNominativo(Trim(txtCodCliente.Text), intIDTipoContatto, ValoreCombo(cmbTipologiaSoggetto), DbInteger(tstIDNaturaGiuridica.Text),
                DescrizioneNominativo(), Trim(txtRifPersona.Text), Trim(txtRagSocialeCL.Text), Trim(txtCognome.Text), Trim(txtNome.Text),
                strDataNascita, Trim(txtLuogoDiNascita.Text), strIDStatoCivile, Trim(txtPIVACL.Text), Trim(txtCFCL.Text),
                Trim(txtIndirizzoCL.Text), Trim(txtCAPCL.Text), Trim(txtCittà.Text), Trim(txtPrCL.Text),
                Trim(txtTelefonoCL.Text), strTelefono2, Trim(txtCellulareCL.Text), Trim(txtFaxCL.Text), Trim(txtEmailCL.Text), Trim(txtSitoWebCL.Text),
                ValoreCombo(cmbTipoListino), intIDCodIva, opzSelezionaIVA.Checked, strDescrIva,
                DbInteger(txtIDBanca.Text), Trim(txtBancaPredefinita.Text), Trim(txtABI.Text), Trim(txtCAB.Text), Trim(txtCCNum.Text), Trim(txtCIN.Text), Trim(txtIBAN.Text),
                DbInteger(txtIDModPagamento.Text), txtNoteGeneriche.Text, DbInteger(txtIDAgente.Text), valProvvigione, strAffidabilita, valCreditoIniziale,
                Trim(txtNazione.Text), DbDecimal(txtScontoDoc.Text), strPasswordWeb, DbDecimal(txtSc1.Text), DbDecimal(txtSc2.Text), DbDecimal(txtSc3.Text),
                DbInteger(txtIDDestPredef.Text), DbInteger(txtIDSpedizione.Text), DbInteger(txtIDPorto.Text), DbInteger(txtIDVettore.Text),
                opzCliente.Checked, opzFornitore.Checked, DbDecimal(txtFido.Text), intModDataProdLotto, ValoreCombo(cmbCategNominativo),
                opzIvaSospesa.Checked, cbdisabilita.Checked, Trim(txtCodUfficioPA.Text), Trim(txtCodiceCentroDiCOsto.Text), Trim(txtPEC.Text),
                chkClientePA.Checked, Trim(cmbTipoDocIdentità.Text), Trim(txtNDocIdentità.Text), ckboxAttivaFido.Checked)
        Else
            SQL_ModificaNominativo(intIDAnagrafica, Trim(txtCodCliente.Text), intIDTipoContatto, ValoreCombo(cmbTipologiaSoggetto), DbInteger(tstIDNaturaGiuridica.Text),
                DescrizioneNominativo(), Trim(txtRifPersona.Text), Trim(txtRagSocialeCL.Text), Trim(txtCognome.Text), Trim(txtNome.Text),
                strDataNascita, Trim(txtLuogoDiNascita.Text), strIDStatoCivile, Trim(txtPIVACL.Text), Trim(txtCFCL.Text),
                Trim(txtIndirizzoCL.Text), Trim(txtCAPCL.Text), Trim(txtCittà.Text), Trim(txtPrCL.Text),
                Trim(txtTelefonoCL.Text), strTelefono2, Trim(txtCellulareCL.Text), Trim(txtFaxCL.Text), Trim(txtEmailCL.Text), Trim(txtSitoWebCL.Text),
                ValoreCombo(cmbTipoListino), intIDCodIva, opzSelezionaIVA.Checked, strDescrIva,
                DbInteger(txtIDBanca.Text), Trim(txtBancaPredefinita.Text), Trim(txtABI.Text), Trim(txtCAB.Text), Trim(txtCCNum.Text), Trim(txtCIN.Text), Trim(txtIBAN.Text),
                DbInteger(txtIDModPagamento.Text), txtNoteGeneriche.Text, DbInteger(txtIDAgente.Text), valProvvigione, strAffidabilita, valCreditoIniziale,
                Trim(txtNazione.Text), DbDecimal(txtScontoDoc.Text), strPasswordWeb, DbDecimal(txtSc1.Text), DbDecimal(txtSc2.Text), DbDecimal(txtSc3.Text),
                DbInteger(txtIDDestPredef.Text), DbInteger(txtIDSpedizione.Text), DbInteger(txtIDPorto.Text), DbInteger(txtIDVettore.Text),
                opzCliente.Checked, opzFornitore.Checked, DbDecimal(txtFido.Text), intModDataProdLotto, ValoreCombo(cmbCategNominativo),
                opzIvaSospesa.Checked, cbdisabilita.Checked, Trim(txtCodUfficioPA.Text), Trim(txtCodiceCentroDiCOsto.Text), Trim(txtPEC.Text),
                chkClientePA.Checked, Trim(cmbTipoDocIdentità.Text), Trim(txtNDocIdentità.Text), ckboxAttivaFido.Checked)
        End If

    End Sub

    ''' <summary>
    ''' La banca della scheda Informazioni Bancarie diventa la banca predefinita del nominativo in
    ''' TabBanche: nuova se txtIDBanca è vuoto, altrimenti aggiornata. Senza nome banca non scrive nulla.
    ''' </summary>
    Sub RegistraBancaPredefinita()
        ' Without a bank name nothing is written, and any existing txtIDBanca is left as it is.
        If Len2(txtBancaPredefinita.Text) = 0 Then Exit Sub

        Dim strTipoNominativo As String = "Cliente"
        ' Contact type 2 is labelled Fornitore; any other value, including 0, is labelled Cliente.
        If intIDTipoContatto = 2 Then strTipoNominativo = "Fornitore"

        If DbInteger(txtIDBanca.Text) = 0 Then
            ' The result goes into txtIDBanca. The following ScriviNominativo(False) writes that
            ' ID into ANAGRAFICA, and later saves update this bank instead of adding another.
            txtIDBanca.Text = InserisciinTabBanche(True, txtBancaPredefinita.Text, txtIBAN.Text, txtCIN.Text, txtABI.Text, txtCAB.Text, txtCCNum.Text, txtBIC.Text,
                                                   intIDAnagrafica, intIDTipoContatto, strTipoNominativo, Nothing, txtCodiceSIA.Text)
        Else
            ' This updates the TabBanche row whose ID is in txtIDBanca, with the same values as
            ' the insert.
            MOdificaInTabBanche(True, txtBancaPredefinita.Text, txtIBAN.Text, txtCIN.Text, txtABI.Text, txtCAB.Text, txtCCNum.Text, txtBIC.Text,
                                intIDAnagrafica, intIDTipoContatto, strTipoNominativo, Nothing, txtCodiceSIA.Text, DbInteger(txtIDBanca.Text))
        End If
    End Sub

    ''' <summary>
    ''' La destinazione della scheda Destinazione merce diventa la destinazione predefinita: nuova se
    ''' txtIDDestPredef è vuoto, altrimenti aggiornata. Senza denominazione né indirizzo non scrive nulla.
    ''' </summary>
    Sub RegistraDestinazionePredefinita()
        ' Either a denominazione or an indirizzo is enough to save the destination.
        If Len2(txtDest_Denominazione.Text) = 0 AndAlso Len2(txtDest_Indirizzo.Text) = 0 Then Exit Sub

        If DbInteger(txtIDDestPredef.Text) = 0 Then
            ' As with the bank, the new ID goes into txtIDDestPredef so the second ANAGRAFICA
            ' write and later saves refer to this destination.
            txtIDDestPredef.Text = InsDestinazioneMerce(intIDAnagrafica, txtDest_Denominazione.Text, cmbTipoDestinazione.Text, txtDest_Indirizzo.Text, txtDest_CAP.Text,
                                                        txtDest_Città.Text, txtDest_Prov.Text, txtDest_Tel1.Text, txtDest_Tel2.Text, txtDest_Fax.Text, txtDest_Stato.Text)
        Else
            UpdDestinazioneMerce(intIDAnagrafica, txtDest_Denominazione.Text, cmbTipoDestinazione.Text, txtDest_Indirizzo.Text, txtDest_CAP.Text,
                                 txtDest_Città.Text, txtDest_Prov.Text, txtDest_Tel1.Text, txtDest_Tel2.Text, txtDest_Fax.Text, txtDest_Stato.Text,
                                 DbInteger(txtIDDestPredef.Text))
        End If
    End Sub

    ''' <summary>
    ''' Registrazione rapida da documento: registra il nominativo e lo passa al documento chiamante
    ''' in intElementoSel, poi chiude.
    ''' </summary>
    Private Sub btnSalvaEInserisci_Click(sender As Object, e As EventArgs) Handles btnSalvaEInserisci.Click
        ' On a failed save the form stays open and the caller receives nothing.
        If InserisciModificaNominativo() = False Then Exit Sub
        ' The caller reads intElementoSel and bitInseritoInDoc after the form closes, so both are
        ' set before Close.
        intElementoSel = intIDAnagrafica
        bitInseritoInDoc = True
        Me.Close()
    End Sub

#End Region

#Region "ELIMINAZIONE"

    Private Sub btnEliminaCL_Click(sender As Object, e As EventArgs) Handles btnEliminaCL.Click
        EliminaNominativo()
    End Sub

    ''' <summary>
    ''' Elimina il nominativo corrente con le sue destinazioni, promemoria, banche e pagamenti. Non è
    ''' consentito se documenti, pagamenti o movimenti di magazzino vi fanno riferimento.
    ''' </summary>
    Public Sub EliminaNominativo()
        ' There is nothing to delete while entering a new record or when no record is loaded.
        If Registra = True Or intIDAnagrafica = 0 Then Exit Sub

        ' SQL_ConsentiEliminAnagrafica decides on linked documents and payments; no message is
        ' shown here when it refuses.
        If SQL_ConsentiEliminAnagrafica(intIDAnagrafica) = False Then Exit Sub

        ' Warehouse movements are checked separately, with their own message.
        If verEsistenzaMovimentiPerNominativo(intIDAnagrafica) = True Then
            MessageBox.Show("Esistono movimenti di magazzino relativi al Nominativo da eliminare.", " ATTENZIONE Impossibile Eliminare ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Exit Sub
        End If

        ' The user is asked to confirm only after every blocking check has passed.
        If MessageBox.Show("Vuoi eliminare il nominativo corrente?" & vbNewLine & DescrizioneNominativo(), "Conferma eliminazione",
                           MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then
            Exit Sub
        End If

        SQL_ProcEliminazioneNominativo(intIDAnagrafica)

        'l'elenco di navigazione si ricarica al prossimo spostamento
        lstIDNominativi.Clear()
        ' The count is refreshed, then the form is reset for a new entry, so no deleted ID stays
        ' loaded.
        ContaNominativi()
        NuovoNominativo()
    End Sub

#End Region

#Region "PULSANTI"

    Private Sub btnCopiaInArchivi_Click(sender As Object, e As EventArgs) Handles btnCopiaInArchivi.Click
        ' Copying needs a saved record; the ID is passed as a string inside a Collection.
        If intIDAnagrafica = 0 Then
            MessageBoxAutoClose.Show("Selezionare un nominativo", "attenzione")
            Exit Sub
        End If
        Dim ColIn As Collection = New Collection
        ColIn.Add(Convert.ToString(intIDAnagrafica))
        visCopiaInArchivi(Me, "Anagrafica", ColIn)
    End Sub

    Private Sub Memo_Click(sender As Object, e As EventArgs) Handles Memo.Click
        ' There is no ID check here: the current values are passed as they are, including 0 when
        ' nothing is loaded.
        visPromemoriaConti(Me, intIDTipoContatto, intIDAnagrafica)
    End Sub

    Private Sub btnVeicoliAssociati_Click(sender As Object, e As EventArgs) Handles btnVeicoliAssociati.Click
        If intIDAnagrafica = 0 Then
            MessageBoxAutoClose.Show("Selezionare un nominativo", "attenzione")
            Exit Sub
        End If
        ApriSkVeicoliCliente(Me, intIDAnagrafica, 0)
    End Sub

    ''' <summary>
    ''' Nuovo messaggio di posta indirizzato all'e-mail del nominativo (privilegio 25).
    ''' </summary>
    Private Sub btnInviaEmail_Click(sender As Object, e As EventArgs) Handles btnInviaEmail.Click
        ' Without the privilege the handler returns without opening the window.
        If verificaPrivilegi(25, intIDUtenteConnesso) = False Then
            Exit Sub
        End If
        Dim FrmInvioEmail As New frmInviaEmail
        FrmInvioEmail.Owner = Me
        ' The recipient is prefilled with the trimmed e-mail, which may be empty.
        FrmInvioEmail.txtDestinatario.Text = Trim(txtEmailCL.Text)
        FrmInvioEmail.ShowDialog()
    End Sub

    ''' <summary>
    ''' Deselezionando "Disabilita Nominativo" su un nominativo registrato lo si riabilita subito.
    ''' </summary>
    Private Sub cbdisabilita_Click(sender As Object, e As EventArgs) Handles cbdisabilita.Click
        ' Only unticking on a saved record writes at once. Ticking takes effect at the next save,
        ' through the cbdisabilita value sent by ScriviNominativo.
        If Registra = False AndAlso intIDAnagrafica <> 0 AndAlso cbdisabilita.Checked = False Then
            Aggiorna_BitDisabilitaInAnagrafica(intIDAnagrafica)
        End If
    End Sub

    ''' <summary>
    ''' Il nominativo registrato può essere anche fornitore o anche cliente: la scelta vale subito.
    ''' </summary>
    Private Sub opzCliente_Click(sender As Object, e As EventArgs) Handles opzCliente.Click, opzFornitore.Click
        ' One handler serves both options and always sends both states. For a record not yet
        ' saved, the choice is written with the insert instead.
        If Registra = False AndAlso intIDAnagrafica <> 0 Then
            sql_AggiornaRif_Cli_Forn(intIDAnagrafica, opzCliente.Checked, opzFornitore.Checked)
        End If
    End Sub

#End Region

End Class
