Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.IO
Imports System.Xml

Partial Public Class Form_Impostazioni
    Inherits System.Windows.Forms.Form

#Region "TAB_AZIENDA"

#Region "SCHEDA_SETTINGS_SCHEDA4"

    ''' <summary>
    ''' Fills the settings page that holds the document-type grid and the print options. It binds
    ''' the grid to the enabled document types, fills the numbering combo, sets each print checkbox
    ''' from its stored setting, shows or hides the exemption combo, and selects the layout and
    ''' report model. Setting intNUmApertureSk4 to 1 is the last step, so it is reached only when
    ''' every earlier load finishes without an exception.
    ''' </summary>
    Public Sub DatiScheda4()

#Region "TAB_LISTINO_DOC"

        Dim cn As New SqlConnection(DB_connessione.strConnServer)
        Dim strSQL As String
        ' Only enabled document types are listed, and IDs 20 and 21 are always left out of the
        ' grid whatever their enabled state.
        strSQL = "SELECT * FROM TipoDocumento WHERE Abilitato = 'True' AND IDTipoDocumento <> '20' AND IDTipoDocumento <> '21'"
        Dim ds As New DataSet
        ' The table name passed here must match the DataMember set below, because the grid finds
        ' its rows in the DataSet by that name.
        ds = cl._DataSet(strSQL, "TipoDocumento")
        ' With automatic columns off, only the designer-defined columns appear, each filled from
        ' the table column named in its DataPropertyName. A column added to the query shows
        ' nothing unless a grid column is bound to it.
        dgElencoDoc.AutoGenerateColumns = False
        dgElencoDoc.DataSource = ds
        dgElencoDoc.DataMember = "TipoDocumento"
#End Region

        PopolaCmbNumSec()


        '******************************************************************
        '************************TAB_CONFIG_STAMPA**************************
        '******************************************************************

        'Stampa rate pagamenti in fattura
        opzStampaRatePagInFatt.Checked = _StampaRatePagamentiInFattura()
        'Stampa colonna codice agente
        opzStampaCodiceAgente.Checked = _StampaCodiceAgenteInFattura()
        'Stampa destinazione
        chkStampaDestinazione.Checked = _StampaDestinazione("TuttiDoc")
        'Stampa dati contatto clinete
        chkStampaTelFaxCliente.Checked = _StampaNumTelClienteInDoc(2)
        'Visualizza o Nascondi prezzi nell'insktallazione macchinari 
        opzVisPrezziInskinterventi.Checked = _VisStatoCheckBox("opzVisPrezziInskinterventi", "")
        'Stampa intestazione azinda su moduli predefiniti
        opzVistIntestAziendaInDoc.Checked = _VisStatoCheckBox("opzVistIntestAziendaInDoc", "")
        'Imposta la doppia copia ricevuta fiscale
        chkRicFiascaleDoppiaCopia.Checked = _VisStatoCheckBox("chkRicFiascaleDoppiaCopia", "")
        ' This checkbox is read before the exemption combo block below, because that block decides
        ' the combo's visibility from its state.
        chkEsenz_art15.Checked = _VisStatoCheckBox("chkEsenz_art15", "")
        'Abilita stampa ricevuta fiscale
        chkStampaRicFiscaleSuFoglPrestamp.Checked = _VisStatoCheckBox("chkStampaRicFiscaleSuFoglPrestamp", "")
        'Nasconde colonne aggiuntive in ordini clienti
        chkHiddenColOrdV.Checked = _VisStatoCheckBox("chkHiddenColOrdV", "")

        'MODIFICA DEL 04/10/2022
        'Popolamento combo descrizione codici Esenzione
        Dim ds_IVACodes As DataSet
        ' The combo lists every row of the returned TabellaCodiciIva table, showing Descrizione
        ' and using IDCodiceIva as its value, so the ID stored under Esenz_art15_ValoreID is
        ' matched against IDCodiceIva.
        ds_IVACodes = SQL_DSTabellaCodiciIva(Nothing)
        Cmb_Esenz_art15.DataSource = ds_IVACodes.Tables("TabellaCodiciIva")
        Cmb_Esenz_art15.DisplayMember = "Descrizione"
        Cmb_Esenz_art15.ValueMember = "IDCodiceIva"
        ' The combo is shown only when the exemption option is checked. When the option is
        ' unchecked the combo is hidden, though it has already been bound above.
        If chkEsenz_art15.Checked = True Then
            Cmb_Esenz_art15.Visible = True
            ' An empty stored value means no code was saved, so the combo text is cleared instead
            ' of selecting an entry.
            If _VisStatoCampoTesto("Esenz_art15_ValoreID", "") <> "" Then
                ' The stored text is converted to Integer implicitly, so it must hold a whole
                ' number such as "4"; a non-numeric value throws here.
                Dim codice As Integer = _VisStatoCampoTesto("Esenz_art15_ValoreID", "")
                Cmb_Esenz_art15.SelectedValue = codice
            Else
                Cmb_Esenz_art15.Text = Nothing
            End If
        Else
            Cmb_Esenz_art15.Visible = False
        End If

        ' Layout mode
        Dim Layout As String
        ' Only the two exact strings are recognised: "WithImage" selects the first entry and
        ' "GridOnly" the second. An empty or any other value leaves the combo's current selection
        ' unchanged.
        Layout = _VisStatoCampoTesto("LayoutPrintMode", "")
        If Layout = "WithImage" Then
            cmbLayoutPrint.SelectedIndex = 0
        ElseIf Layout = "GridOnly" Then
            cmbLayoutPrint.SelectedIndex = 1
        End If


        '
        ' Visualizza opziine di stampa predefinita in base a quanto imostao
        ' nelle opzioni dentro il programma:
        '   Menu Generali --> Impostazioni --> Configurazione Stampe --> Modello report
        '
        ' > Imposta cone True una delle opzioni dentro la groupBox MODELLO REPORT in punto
        ' "Report grafici"
        '
        Dim ModReport_Modello As String
        ' Modello1 and Modello2 each check one radio button. Modello4 also reveals three
        ' per-document options and loads their state. Any other returned value checks no radio
        ' button and leaves the three options as they were.
        ModReport_Modello = _ModelloReport()
        Select Case ModReport_Modello
            Case "Modello1"
                opzReportPredef.Checked = True
            Case "Modello2"
                opzReportPredefColCategoria.Checked = True
            Case "Modello4"
                opzModReport4.Checked = True
                '
                ' Carica dati config.xml file sui moduli
                '
                opzDDTMod4.Visible = True
                ' Each Modello4 option is made visible before its checked state is loaded, so
                ' these options appear only while that model is the one selected.
                opzDDTMod4.Checked = _StampaDDTMod4()
                opzOrdiniVenditaMod4.Visible = True
                opzOrdiniVenditaMod4.Checked = _StampaOrdiniMod4()
                opzPreventiviVenditaMod4.Visible = True
                opzPreventiviVenditaMod4.Checked = _StampaPreventiviMod4()
        End Select

        '
        ' Visualizza il tipo di report selezionato al caricamento del form
        '
        VisInfoTiporeport()

        '
        ' Imposta NUmApertureSk4 a 1 per far si che al prossimo accesso al form
        ' vengano caricate le schede se aperte
        '
        intNUmApertureSk4 = 1

    End Sub
#End Region

#Region "FUNZIONI_CARICA_MODIFICA_DATI_DB"

    ''' <summary>
    ''' Puts the form into new-company mode. Registra becomes True, the save button is relabelled,
    ''' the lookup combos are bound, the price-list grid gets ten default rows, and every company
    ''' and settings field is reset before focus moves to the company name. The combos are bound
    ''' before PulisciCampiImpostazioni runs because that method sets SelectedValue on the barcode
    ''' and payment combos, and those values can only match an entry once a data source is attached.
    ''' </summary>
    Public Sub NuovaAzienda()

        '----------------------MODIFICA DEL 28/11/2021------------------
        ' imposta la modalità di registrazione nuova azienda
        '
        Registra = True

        '
        ' Cambia label btnsalva in Registra Azienda
        btnSalva.Text = "Registra Azienda"

        'Popola combo
        'popola la ComboBox IDTipoPagamento e prende il valore di default 
        PopolaComboBox()

        '
        ' Carica dati default listini aggiuntivi in datagrid
        '
        CaricaDatiDefaultInDatagridListini()

        '
        ' Popola combo box listini predefinito VBanco
        '
        PopolaCmbListinoPredefVBanco_Abilitati()

        '
        ' Svuota i campi
        '
        PulisciCampiAzienda()
        ' The emptied company tab is the one to fill, so the save writes it with no click on its header.
        intNUmApertureSk1 = 1
        ' The settings reset also reads the default VAT code from the database, so a new company
        ' starts with that rate filled in rather than blank.
        PulisciCampiImpostazioni()

        ' procedi con azzeramento campi
        '
        ' sposta il focus sul campo ragione sociale
        '
        txtRagSociale.Focus()

    End Sub

    Public Sub PopolaCmbListinoPredefVBanco_Abilitati()

    End Sub

    ''' <summary>
    ''' Binds the barcode type combo and the combo filled by PopolaPagPredefVb. NuovaAzienda calls
    ''' this before the field reset so that the reset's SelectedValue assignments can find entries.
    ''' </summary>
    Public Sub PopolaComboBox()
        '
        'popola cmb Barcode nella scheda azienda
        '
        PopolaTipoBarcode()
        PopolaPagPredefVb()
    End Sub

    ''' <summary>
    ''' Clears the identity, legal address, branch, registration and bank text fields by setting
    ''' each Text to Nothing, which a TextBox shows as an empty string.
    ''' </summary>
    Public Sub PulisciCampiAzienda()

        txtIDAzienda.Text = Nothing
        'Anagrafica
        txtRagSociale.Text = Nothing
        txtTelefono1.Text = Nothing

        '******************************************************************
        '********************************TAB_FORM**************************
        '******************************************************************

        'Anagrafica
        txtIDAzienda.Text = Nothing
        txtRagSociale.Text = Nothing
        txtTelefono1.Text = Nothing
        TxtTelefono2.Text = Nothing
        txtFax.Text = Nothing
        txtEmail.Text = Nothing
        txtSitoWeb.Text = Nothing

        'Sede Legale  
        txtIndirizzo.Text = Nothing
        txtCittà.Text = Nothing
        txtPr.Text = Nothing
        txtCAP.Text = Nothing
        txtNazione.Text = Nothing
        txtCodNazione.Text = Nothing

        'Sede Operativa 1
        txtIndirizzo_Sede1.Text = Nothing
        txtCittà_Sede1.Text = Nothing
        txtProvincia_Sede1.Text = Nothing
        txtCAP_Sede1.Text = Nothing
        txtTelefono_Sede1.Text = Nothing
        txtFax_Sede1.Text = Nothing

        'Sede Operativa 2
        txtIndirizzo_Sede2.Text = Nothing
        txtCittà_Sede2.Text = Nothing
        txtProvincia_Sede2.Text = Nothing
        txtCap_Sede2.Text = Nothing
        txtTelefono_Sede2.Text = Nothing
        txtFax_Sede2.Text = Nothing

        'Dati Azienda 1
        txtPIVA.Text = Nothing
        txtCF.Text = Nothing
        txtNumCCIAA.Text = Nothing

        'Dati Azienda 2
        txtAttività.Text = Nothing
        txtAmministratore.Text = Nothing

        'Dati Bancari
        txtBanca.Text = Nothing
        txtCodIBAN.Text = Nothing


    End Sub

    ''' <summary>
    ''' Restores the settings tabs to a new company's starting values. All option checkboxes are
    ''' turned off, the register ID is set to "CASSA1", the withholding to "10" and the COM port to
    ''' "1". Prices and document totals get three decimals and quantities two. The default
    ''' warehouse, category and unit fields are emptied, and the database's default VAT code is
    ''' filled in.
    ''' </summary>
    Public Sub PulisciCampiImpostazioni()

        '
        ' Popola TAB GENERALE
        '
        opzLogin.Checked = False 'Richiede o meno la password Abilitati = True
        opzEcoContributo.Checked = False
        opzCentriDiCosto.Checked = False
        opzAvvisaScadenze.Checked = False ' visualizza messaggi di alert scadienza diversa notifica --> True
        opzInsLottoConScadImmediata.Checked = False 'Imposta se gstore lotti oppure no

        '
        'Obbligatorietà inserimento partita iva punto 1
        '
        opzPivaObbligatorio.Checked = False 'se attivo obbliga inserimento PIVA

        '
        'Opbligatorietà inserimento Codice Fiscale punto 2
        '
        opzCodFiscaleObbligatorio.Checked = False 'se attivo obbliga inserimento Codice Fiscale

        '****************************************
        '**********Popola TAB CASSA**************
        '****************************************

        txtIDCassa.Text = "CASSA1"

        'Popola il percorso dove salvare i PDF dalla ricevuta fiscale al pc
        txtPercorsoFilePDF.Text = Nothing

        'Popola il percorso dove salvare gli Articoli da Ordinare
        txtPathArticoliDaOrdinare.Text = Nothing

        'Popola con la ritenuta di acconto da dare 
        txtRitAcconto.Text = "10"

        '
        'Scambiato con l' opzione checkbox "Avvisa se raggiungo la Q.A.acquisto"
        '
        opzAvvisaQtaInferiore.Checked = False

        ' PopolaIn_TabAnagrafica_TabDatiBancari fills the same checkbox from the IvaPerCassa
        ' column, so its value depends on which of the two routines ran last.
        opzIvaPerCassa.Checked = False

        '******************************************************************
        '*********************** ECR: EASY CONTROL REGISTRATORE ***********
        '******************************************************************

        'Scegliere la porta com
        txtPercorsoECR.Text = Nothing

        cmbPortaCom.Text = "1"

        '*********************************************
        '************** TAB TAB IMPOSTAZIONI *********
        '*********************************************

        'ARROTONDAMENTO DECIMALI
        cmbNumDecPrezzi.Text = "3"
        cmbNumDecimaliQta.Text = "2"
        cmbNumDecTotDoc.Text = "3"

        txtIDMagazzinoPredef.Text = Nothing
        txtMagPredef.Text = Nothing

        txtIDCategPredef.Text = Nothing
        txtCategPredef.Text = Nothing

        txtIDUMPredef.Text = Nothing
        txtUmPredef.Text = Nothing

        ' Seleziona il Listino predefinito dalle pozioni impostazioni
        ' Riga combo listini predefinito nel form nuovo inserimento
        cmbListinoPredef.SelectedValue = 0

        ' Seleziona iul pagamento predefinito nel form nuovo inserimento
        cmbPagPredefVB.SelectedValue = 0

        ' Aliquota Iva predefinita
        Dim IDCodIva As Integer
        ' The default VAT ID is read first and then used to look up its description, so the ID box
        ' and the description box always describe the same code; the Integer is shown as its text.
        IDCodIva = Mod_TabCodiciIva.SQL_RicavaIDCodIvaPredef()
        txtIDCodIva.Text = IDCodIva
        txtAliqIvaPredef.Text = Mod_TabCodiciIva.SQL_RicavaDescrIva(IDCodIva)

        ' Tipo barcode predefinito
        cmbTipoBarcode.SelectedValue = 0

        txtUmPredefPeso.Text = ""


    End Sub


    ''' <summary>
    ''' Returns True only when the company name is longer than two characters; otherwise it shows a
    ''' warning box and returns False. For example, "AB" has length 2, fails the minimum-length test
    ''' and is rejected, while "ABC" passes.
    ''' </summary>
    Public Function InserimentoCorretto() As Boolean

        Dim blnRagSociale As Boolean
        Dim blnNumeriCorretti As Boolean
        Dim FormCorretta As Boolean
        Dim stringaCampoVuoto As String


        '
        'Controlla che il valore inserite non sia nullo
        '
        If Len2(txtRagSociale.Text) = 0 Then 'Vuoto
            blnRagSociale = False
        Else
            blnRagSociale = True 'Non vuoto
        End If

        Dim intLenStr As Integer
        Dim strNumeroTelInserito As String
        '
        'Controlla la lunghezza minima della ragione sociale
        '
        intLenStr = 2
        strNumeroTelInserito = txtRagSociale.Text
        ' A TextBox's Text is never Nothing, so Length can be read directly. An empty name has
        ' length 0 and also fails this test, which sets the warning text used by the message box
        ' below.
        If strNumeroTelInserito.Length <= intLenStr Then
            stringaCampoVuoto = "ATTENZIONE: Ragione Sociale non corretta."
            blnNumeriCorretti = False
        Else
            stringaCampoVuoto = Nothing
            blnNumeriCorretti = True
        End If

        ' Either failed test makes the form invalid; both must pass for the result to be True.
        If blnRagSociale = False Then
            FormCorretta = False
        ElseIf blnNumeriCorretti = False Then
            FormCorretta = False
        Else
            FormCorretta = True
        End If

        If FormCorretta = False Then
            MessageBox.Show(stringaCampoVuoto, " Campi non corretti ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' The result is returned by assigning to the function name, VB's implicit return
            ' value.
            InserimentoCorretto = False
        Else
            InserimentoCorretto = True
        End If

    End Function

    ''' <summary>
    ''' Writes the name, VAT number, tax code, address and city into the AZIENDA row whose
    ''' NomeArchivio equals the given archive name. That row lives in the database reached through
    ''' _connectStringAMDatabase, not the workshop database. All values go in as parameters, so
    ''' quotes inside the text need no escaping.
    ''' </summary>
    Public Sub Sql_AggiornaDatiINNuovoArchivio(strDenominazione As String, strPiva As String, strCodiceFiscale As String, strIndirizzo As String, strCittà As String, strNomeArchivio As String)

        Dim sStr As String = "UPDATE AZIENDA" _
        & " SET [Denominazione] = @Denominazione" _
        & " ,[PartitaIVA] = @PartitaIVA" _
        & " ,[CodiceFiscale] = @CodiceFiscale" _
        & " ,[Indirizzo] = @Indirizzo" _
        & " ,[Città] = @Città " _
        & " WHERE NomeArchivio = @NomeArchivio"

        Using connection As New SqlConnection(_connectStringAMDatabase)
            Dim command As New SqlCommand(sStr, connection)

            ' VB's Trim returns an empty string for Nothing, so every value parameter receives a
            ' string, and leading and trailing spaces are removed before saving.
            command.Parameters.AddWithValue("@Denominazione", Trim(strDenominazione))
            command.Parameters.AddWithValue("@PartitaIVA", Trim(strPiva))
            command.Parameters.AddWithValue("@CodiceFiscale", Trim(strCodiceFiscale))
            command.Parameters.AddWithValue("@Indirizzo", Trim(strIndirizzo))
            command.Parameters.AddWithValue("@Città", Trim(strCittà))
            ' A Nothing archive name is replaced by an empty string because a SqlParameter whose
            ' value is Nothing is not sent, and the statement would fail for a missing parameter.
            ' With the empty string, the update only touches rows whose NomeArchivio is empty.
            command.Parameters.AddWithValue("@NomeArchivio", If(strNomeArchivio, String.Empty))

            Try
                connection.Open()
                ' The row count is only written to the console. When no AZIENDA row has the given
                ' archive name, nothing changes and no message is shown.
                Dim rowsAffected As Integer = command.ExecuteNonQuery()
                Console.WriteLine(String.Format("RowsAffected: {0}", rowsAffected))
                connection.Close()
            Catch ex As Exception
                ' Errors are shown in a message box and not rethrown, so the caller continues as
                ' if the update had succeeded. The Using block still disposes the connection.
                MessageBox.Show(ex.Message)
            End Try

        End Using

    End Sub

#End Region

    ''' <summary>
    ''' Copies the current company's record into the company tab: logo path and preview, identity,
    ''' legal address, two branch addresses, registration data, the default bank details through
    ''' DatiBancaPredefinita, and the IvaPerCassa flag. The loop writes every row into the same
    ''' controls, so with several rows the last one wins, and with no rows the controls keep their
    ''' previous contents.
    ''' </summary>
    Public Sub PopolaIn_TabAnagrafica_TabDatiBancari()

        '
        'Popola box azienda 
        '
        Dim dsAzienda As DataSet

        dsAzienda = ModSQL_TabAZIENDA.DSAziendaCorrente()
        For i As Integer = 0 To dsAzienda.Tables(0).Rows.Count - 1
            '
            'Carica il percorso logo se presente
            '
            If (dsAzienda.Tables(0).Rows(i).Item("PathFileLogo") Is DBNull.Value) Then
                ' A DBNull logo path clears both the path box and the picture box.
                txtPathFIleLogo.Text = Nothing
                imgLogo.ImageLocation = Nothing
            Else
                txtPathFIleLogo.Text = dsAzienda.Tables(0).Rows(i).Item("PathFileLogo")
                ' The preview is set only when the file exists on this computer. If the file is
                ' missing, the stored path still shows in the text box, the picture box keeps
                ' whatever it showed before, and no error is raised.
                If File.Exists(txtPathFIleLogo.Text) = True Then
                    imgLogo.ImageLocation = dsAzienda.Tables(0).Rows(i).Item("PathFileLogo")
                End If
            End If

            'Anagrafica
            txtIDAzienda.Text = dsAzienda.Tables(0).Rows(i).Item("IDAzienda").ToString
            ' ToString on a DBNull column value yields an empty string, so empty database fields
            ' show as empty boxes instead of failing.
            txtRagSociale.Text = dsAzienda.Tables(0).Rows(i).Item("Denominazione").ToString
            txtTelefono1.Text = dsAzienda.Tables(0).Rows(i).Item("Telefono1").ToString
            TxtTelefono2.Text = dsAzienda.Tables(0).Rows(i).Item("Telefono2").ToString
            txtFax.Text = dsAzienda.Tables(0).Rows(i).Item("Fax").ToString
            txtEmail.Text = dsAzienda.Tables(0).Rows(i).Item("Email").ToString
            txtSitoWeb.Text = dsAzienda.Tables(0).Rows(i).Item("SitoWeb").ToString

            'Sede Legale
            txtIndirizzo.Text = dsAzienda.Tables(0).Rows(i).Item("Indirizzo").ToString
            txtCittà.Text = dsAzienda.Tables(0).Rows(i).Item("Città").ToString
            txtPr.Text = dsAzienda.Tables(0).Rows(i).Item("Provincia").ToString
            txtCAP.Text = dsAzienda.Tables(0).Rows(i).Item("Cap").ToString
            txtNazione.Text = dsAzienda.Tables(0).Rows(i).Item("Nazione").ToString
            txtCodNazione.Text = dsAzienda.Tables(0).Rows(i).Item("CodStato").ToString

            'Sede Operativa 1
            txtIndirizzo_Sede1.Text = dsAzienda.Tables(0).Rows(i).Item("IndirizzoSO").ToString
            txtCittà_Sede1.Text = dsAzienda.Tables(0).Rows(i).Item("CittàSO").ToString
            txtProvincia_Sede1.Text = dsAzienda.Tables(0).Rows(i).Item("ProvinciaSO").ToString
            txtCAP_Sede1.Text = dsAzienda.Tables(0).Rows(i).Item("CapSO").ToString
            txtTelefono_Sede1.Text = dsAzienda.Tables(0).Rows(i).Item("Telefono1SO").ToString
            txtFax_Sede1.Text = dsAzienda.Tables(0).Rows(i).Item("FaxSO").ToString


            'Sede Operativa 2
            txtIndirizzo_Sede2.Text = dsAzienda.Tables(0).Rows(i).Item("Indirizzo_Sede2").ToString
            txtCittà_Sede2.Text = dsAzienda.Tables(0).Rows(i).Item("Città_Sede2").ToString
            txtProvincia_Sede2.Text = dsAzienda.Tables(0).Rows(i).Item("Provincia_Sede2").ToString
            txtCap_Sede2.Text = dsAzienda.Tables(0).Rows(i).Item("Cap_Sede2").ToString
            txtTelefono_Sede2.Text = dsAzienda.Tables(0).Rows(i).Item("Telefono_Sede2").ToString
            txtFax_Sede2.Text = dsAzienda.Tables(0).Rows(i).Item("Fax_Sede2").ToString
            txtPIVA.Text = dsAzienda.Tables(0).Rows(i).Item("PartitaIVA").ToString
            txtCF.Text = dsAzienda.Tables(0).Rows(i).Item("CodiceFiscale").ToString
            txtNumCCIAA.Text = dsAzienda.Tables(0).Rows(i).Item("NumCCIAA").ToString
            txtAttività.Text = dsAzienda.Tables(0).Rows(i).Item("Settore").ToString
            txtAmministratore.Text = dsAzienda.Tables(0).Rows(i).Item("Amministratore").ToString


            'Dati Bancari

            DatiBancaPredefinita()

            ' Visualizza impostazine iva per cassa nel punto scheda azienda --> Datu bancari (in basso)

            If (dsAzienda.Tables(0).Rows(i).Item("IvaPerCassa") Is DBNull.Value) Then
                ' DBNull is tested first because converting DBNull to Boolean throws; a null
                ' IvaPerCassa counts as unchecked.
                opzIvaPerCassa.Checked = False
            Else
                opzIvaPerCassa.Checked = dsAzienda.Tables(0).Rows(i).Item("IvaPerCassa")
            End If

        Next

    End Sub

#End Region

#Region "TEXT_KEY_PRESS_LOST_GOT_FOCUS"
    ''' <summary>
    ''' Filters typing in the withholding box so that only digits, backspace, key code 24 and a
    ''' single decimal separator get through. A rejected key is replaced by character 0. A typed
    ''' point is turned into a comma, so typing "10" and then "." gives "10,".
    ''' </summary>
    Private Sub txtRitAcconto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRitAcconto.KeyPress

        Dim AsciiCode As Short
        AsciiCode = Asc(e.KeyChar)

        ' Codes below 48 ('0') are rejected unless they are 24, backspace (8), a point or a comma.
        ' Codes above 57 ('9') are rejected in the Else branch, which keeps the point (46) and
        ' comma (44) out of that test.
        If AsciiCode < 48 And AsciiCode <> 24 And AsciiCode <> 8 And e.KeyChar <> "." And e.KeyChar <> "," Then
            AsciiCode = 0
        Else
            If AsciiCode > 57 Then AsciiCode = 0
        End If

        ' The point is mapped to 44, the comma, so both separators are stored the same way and the
        ' tests below only need to look for a comma.
        If e.KeyChar = "." Then AsciiCode = 44
        ' A separator cannot be the first character: in an empty box, a comma or point becomes
        ' character 0.
        If txtRitAcconto.TextLength = 0 And AsciiCode = 44 Then AsciiCode = 0

        ' Once the text holds a comma, a further comma or point is rejected. For example, "10,5"
        ' followed by "." stays "10,5".
        If AsciiCode = 44 And (txtRitAcconto.Text.IndexOf(",") >= 0) Then AsciiCode = 0
        e.KeyChar = Chr(AsciiCode)


    End Sub


    ''' <summary>
    ''' Lets the user pick the folder for the receipt file. Only a confirmed choice (OK) changes
    ''' txtPercorsoECR; Cancel leaves it as it was.
    ''' </summary>
    Private Sub btnCerca_Click(sender As Object, e As EventArgs)

        '
        ' Imposta il percorso dove salvare il file dello scontrino
        '
        Dim folder As New FolderBrowserDialog()
        folder.Description = "Salva il file dello scontrino in: "

        If folder.ShowDialog() = DialogResult.OK Then
            Dim selPath As String = folder.SelectedPath
            ' Any doubled backslashes in the chosen path, apart from a leading network-share
            ' prefix, are collapsed to single ones before the path is shown.
            txtPercorsoECR.Text = If(selPath.StartsWith("\\"), "\\" & selPath.Substring(2).Replace("\\", "\"), selPath.ToString.Replace("\\", "\"))
        End If

    End Sub


    ''' <summary>
    ''' Binds the barcode type combo to the enabled rows of TabTipiBarcode, showing Tipo and using
    ''' ID as the value; PulisciCampiImpostazioni later selects an entry by this ID.
    ''' </summary>
    Public Sub PopolaTipoBarcode()

        Dim ds As DataSet
        Dim strSQL As String
        strSQL = "SELECT ID, Tipo FROM TabTipiBarcode WHERE Abilitato = 'True'"

        ds = cl._DataSet(strSQL, "TabTipiBarcode")
        cmbTipoBarcode.DataSource = ds.Tables("TabTipiBarcode")
        cmbTipoBarcode.DisplayMember = "Tipo"
        cmbTipoBarcode.ValueMember = "ID"

    End Sub

    ''' <summary>
    ''' Because this handler exists, the DataGridView does not show its default error dialog when a
    ''' cell value cannot be formatted or committed, such as a value missing from a combo column's
    ''' list. The empty body ignores the error.
    ''' </summary>
    Private Sub dgListiniPrezzi_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgListiniPrezzi.DataError

    End Sub


    Private Sub btnGestReparti_Click(sender As Object, e As EventArgs) Handles btnGestReparti.Click
        ' ShowDialog opens GestIvaRepartiCassa modally, so this form waits until that form is
        ' closed.
        GestIvaRepartiCassa.ShowDialog()
    End Sub


    ''' <summary>
    ''' Paired with the LostFocus handler below: the focused combo is coloured by YellowColor and
    ''' restored by WhiteColor when focus leaves. The COM port combo uses the same pair.
    ''' </summary>
    Private Sub cmbModRegCassa_GotFocus(sender As Object, e As EventArgs) Handles cmbModRegCassa.GotFocus
        YellowColor(cmbModRegCassa)
    End Sub

    Private Sub cmbModRegCassa_LostFocus(sender As Object, e As EventArgs) Handles cmbModRegCassa.LostFocus
        WhiteColor(cmbModRegCassa)
    End Sub

    Private Sub cmbPortaCom_GotFocus(sender As Object, e As EventArgs) Handles cmbPortaCom.GotFocus
        YellowColor(cmbPortaCom)
    End Sub

    Private Sub cmbPortaCom_LostFocus(sender As Object, e As EventArgs) Handles cmbPortaCom.LostFocus
        WhiteColor(cmbPortaCom)
    End Sub

#End Region

#Region "LISTINI_AUTOMATICI"

    ''' <summary>
    ''' Rebuilds the price-list grid from the database. When the price-list table has no records, it
    ''' falls back to the ten default rows and returns. Otherwise it clears the grid, rebuilds the
    ''' base-price combo list, and adds one row per stored price list with its name, flags, base
    ''' price, markup, discount and associated VAT code.
    ''' </summary>
    Public Sub VisualizzaListiniAbilitati()

        Dim NumListiniAbilitati As Integer
        Dim IDListino As Integer
        Dim Descrizione As String
        Dim aggiornaListino As Boolean
        Dim numlistino As Integer
        Dim IDprzBaseSelezioto As Integer
        Dim PrezzoBaseSelezionato As Boolean
        Dim NomePrezzoBase As String
        Dim ListinoAbilitato As Boolean
        Dim ListinoAssociatoAliquota As Boolean
        Dim IDCodIvaAssociata As Integer

        '
        ' Verirfca se esiste almeno un record 
        '
        If SQL_ContaRecord_TabListiniDescrizione(Nothing) = 0 Then
            '
            ' Se non esiste alcun record carica dati default nella datagrid
            '       vedi Mod_Impostazioni
            '
            CaricaDatiDefaultInDatagridListini()

            ' The early return keeps the default rows just loaded from being cleared by the
            ' database load below.
            Return
        End If

        Dim RigaDefault As Integer = 0
        Dim ricarico As Decimal
        Dim sconto As Single

        '
        ' Svuota datagrid prima del caricamento
        '
        dgListiniPrezzi.Rows.Clear()

        '
        ' Popola il campo Nome listino nella datagrid
        '
        PopolaCmbPrzBaseInDgridDaDB()

        ' .. altrimenti carica i listini presenti nel database
        '
        '-----------------------------------------
        '
        Dim ds_ListiniDiscrizione As DataSet
        ' Each column read below is converted implicitly to its variable's type. A DBNull in any
        ' of them, for example Ricarico, throws an InvalidCastException and stops the load
        ' part-way, leaving the rows added so far.
        ds_ListiniDiscrizione = SQL_DSTabListiniDescrizione(Nothing)
        For i As Integer = 0 To ds_ListiniDiscrizione.Tables(0).Rows.Count - 1

            IDListino = ds_ListiniDiscrizione.Tables(0).Rows(i).Item("IDListino")
            Descrizione = ds_ListiniDiscrizione.Tables(0).Rows(i).Item("Descrizione")
            aggiornaListino = ds_ListiniDiscrizione.Tables(0).Rows(i).Item("AggAutomDaPrzBase")
            IDprzBaseSelezioto = ds_ListiniDiscrizione.Tables(0).Rows(i).Item("IDPrzBaseSelezioto")
            PrezzoBaseSelezionato = ds_ListiniDiscrizione.Tables(0).Rows(i).Item("PrzBaseSelezionato")
            ricarico = ds_ListiniDiscrizione.Tables(0).Rows(i).Item("Ricarico")
            sconto = ds_ListiniDiscrizione.Tables(0).Rows(i).Item("Sconto")
            ' IDs 0 and 100 are the two fixed base prices that PopolaCmbPrzBaseInDgridDaDB also
            ' places at the top of the combo list. Any other ID names another price list; for
            ' example, ID 3 is looked up as the name of price list 3.
            If IDprzBaseSelezioto = 0 Then
                NomePrezzoBase = "Listino Costruttore"
            ElseIf IDprzBaseSelezioto = 100 Then
                NomePrezzoBase = "Prezzo Acquisto"
            Else
                NomePrezzoBase = ModSQL_TabListiniDescrizione.RicavaNomeListino(IDprzBaseSelezioto)
            End If

            ListinoAbilitato = ds_ListiniDiscrizione.Tables(0).Rows(i).Item("abilitato")
            ListinoAssociatoAliquota = ds_ListiniDiscrizione.Tables(0).Rows(i).Item("AssociaAliquota")
            IDCodIvaAssociata = ds_ListiniDiscrizione.Tables(0).Rows(i).Item("IDCodIvaAssociata")
            ' The row count taken before Add is the index of the row about to be added, so the
            ' cells written next belong to that new row.
            RigaDefault = dgListiniPrezzi.RowCount
            dgListiniPrezzi.Rows.Add()
            ' Columns 0 to 6 are addressed by index here, in the default loader and in both save
            ' routines, and the save routines read back indexes 0, 1, 2, 3, 5 and 6. Reordering
            ' the designer columns would shift the values that get saved.
            dgListiniPrezzi.Item(0, RigaDefault).Value = IDListino
            dgListiniPrezzi.Item(1, RigaDefault).Value = Descrizione
            dgListiniPrezzi.Item(2, RigaDefault).Value = PrezzoBaseSelezionato
            dgListiniPrezzi.Item(3, RigaDefault).Value = aggiornaListino
            dgListiniPrezzi.Item(5, RigaDefault).Value = IDprzBaseSelezioto
            dgListiniPrezzi.Item(4, RigaDefault).Value = NomePrezzoBase
            dgListiniPrezzi.Item(6, RigaDefault).Value = ListinoAbilitato
            dgListiniPrezzi.Item("col_ricarico", RigaDefault).Value = ricarico
            dgListiniPrezzi.Item("col_sconto", RigaDefault).Value = sconto
            ' With an associated VAT rate, the flag and code are stored, and code 0 is shown as
            ' "Non Associata". Without one, the code cell is fixed at 0 and both the code and
            ' description cells are made read-only. The flag cell is not set in that branch and
            ' stays empty, which CBool reads back as False when saving.
            If ListinoAssociatoAliquota = True Then
                dgListiniPrezzi.Item("nCol_associaAliqIva", RigaDefault).Value = ListinoAssociatoAliquota
                dgListiniPrezzi.Item("nCol_IDCodIvaAssociata", RigaDefault).Value = IDCodIvaAssociata
                If IDCodIvaAssociata = 0 Then
                    dgListiniPrezzi.Rows(RigaDefault).Cells("nCol_DescrIvaAssociata").Value = "Non Associata"
                Else
                    dgListiniPrezzi.Rows(RigaDefault).Cells("nCol_DescrIvaAssociata").Value = Mod_TabCodiciIva.DSDescrizioneIva(IDCodIvaAssociata)
                End If
            Else
                dgListiniPrezzi.Rows(RigaDefault).Cells("nCol_IDCodIvaAssociata").ReadOnly = True
                dgListiniPrezzi.Rows(RigaDefault).Cells("nCol_IDCodIvaAssociata").Value = 0
                dgListiniPrezzi.Rows(RigaDefault).Cells("nCol_DescrIvaAssociata").Value = "Non Associata"
                dgListiniPrezzi.Rows(RigaDefault).Cells("nCol_DescrIvaAssociata").ReadOnly = True
            End If

            RigaDefault += 1

            If ListinoAbilitato = True Then
                NumListiniAbilitati = NumListiniAbilitati + 1
            End If
        Next

    End Sub

    ''' <summary>
    ''' Fills the grid with ten default price lists, "Listino 1" to "Listino 10" with IDs 1 to 10.
    ''' Each is enabled, name-changeable, set to update automatically and based on price ID 0, with
    ''' no VAT association and zero markup and discount. It runs for a new company and whenever the
    ''' price-list table is empty, and clears any rows already in the grid.
    ''' </summary>
    Public Sub CaricaDatiDefaultInDatagridListini()

        Dim RigaDefault As Integer = 0
        Dim IDListino As Integer
        Dim nomeListino As String
        Dim possoCambiareIlNomeListino As Boolean = True
        Dim aggListAutomDaPrezLoft As Boolean = True
        Dim IDprzBase As Integer = 0
        Dim possoSelezionare As Boolean = True
        Dim IDListinoAbilitati As Integer
        Dim NomePrezzoBase As String
        Dim DescrIvaAssociata As String
        Dim IDCodIvaAssociata As Integer = 0
        Dim listinoAbilitato As Boolean = False
        Dim associaAliquota As Boolean = False
        Dim numlistino As Integer

        DescrIvaAssociata = "Non associata"

        '
        ' Popola cmbItemsPrzBaseIndgrid
        '
        PopolaDefaultCmbPrzBaseIndatagrid()

        '
        ' Svuota datagrid 
        '
        dgListiniPrezzi.Rows.Clear()

        ' Carica dati di default
        '
        For i As Integer = 1 To 10
            IDListino = i
            nomeListino = "Listino " & i
            '
            'popola la comboBox.ListingSelectedCell nella datagrid
            '
            If IDprzBase = 0 Then
                ' IDprzBase is 0 before the loop and is not changed inside it, so every default
                ' row is labelled "Prezzo Fornitore" with base price ID 0.
                NomePrezzoBase = "Prezzo Fornitore"
            Else
                NomePrezzoBase = ModSQL_TabListiniDescrizione.RicavaNomeListino(IDprzBase)
            End If

            RigaDefault = dgListiniPrezzi.RowCount
            dgListiniPrezzi.Rows.Add()
            dgListiniPrezzi.Item(0, RigaDefault).Value = IDListino
            dgListiniPrezzi.Item(1, RigaDefault).Value = nomeListino
            dgListiniPrezzi.Item(2, RigaDefault).Value = possoCambiareIlNomeListino
            dgListiniPrezzi.Item(3, RigaDefault).Value = aggListAutomDaPrezLoft
            dgListiniPrezzi.Item(5, RigaDefault).Value = IDprzBase
            dgListiniPrezzi.Item(4, RigaDefault).Value = NomePrezzoBase
            dgListiniPrezzi.Item(6, RigaDefault).Value = possoSelezionare
            dgListiniPrezzi.Item("nCol_associaAliqIva", RigaDefault).Value = associaAliquota
            dgListiniPrezzi.Item("nCol_IDCodIvaAssociata", RigaDefault).Value = IDCodIvaAssociata
            dgListiniPrezzi.Item("nCol_DescrIvaAssociata", RigaDefault).Value = DescrIvaAssociata
            dgListiniPrezzi.Item("col_ricarico", RigaDefault).Value = 0
            dgListiniPrezzi.Item("col_sconto", RigaDefault).Value = 0
            '
            ' Incrementa il contatore riga
            '
            RigaDefault += 1
            '
            'Verifica se listino abilitato e incrementa variabile
            '
            If possoSelezionare = True Then numlistino = numlistino + 1
        Next

    End Sub

    ''' <summary>
    ''' Saves every grid row as a new price-list record for the company in intIDAziendaCorrente,
    ''' which must already hold that company's ID. With an empty grid, nothing is inserted.
    ''' </summary>
    Public Sub InserisciInTabDescrizioneListiniPerAzienda()

        Dim r As Integer = 0
        Dim ListinoAssociatoAliquota As Boolean

        ' The loop runs while r differs from RowCount, so it visits rows 0 to RowCount − 1 in grid
        ' order.
        While r <> dgListiniPrezzi.RowCount
            '
            'leggo da datagrid i campi 
            Dim IDListino As Integer = dgListiniPrezzi.Item(0, r).Value
            ' Empty cells convert to Nothing, 0 or False through VB's implicit conversions, and
            ' Convert.ToBoolean and CBool also give False for Nothing. A DBNull cell value would
            ' throw instead.
            Dim nomeListino As String = dgListiniPrezzi.Item(1, r).Value
            Dim possoCambiareIlNomeListino As Boolean = dgListiniPrezzi.Item(2, r).Value
            Dim aggListAutomDaPrezLoft As Boolean = Convert.ToBoolean(dgListiniPrezzi.Item(3, r).Value)
            Dim PrezzoBase_Prz As Integer = dgListiniPrezzi.Item(5, r).Value
            Dim possoSelezionare As Boolean = dgListiniPrezzi.Item(6, r).Value
            ListinoAssociatoAliquota = CBool(dgListiniPrezzi.Item("nCol_associaAliqIva", r).Value)
            Dim IDCodIvaAssociata As Integer = dgListiniPrezzi.Item("nCol_IDCodIvaAssociata", r).Value
            Dim ricarico As Decimal = dgListiniPrezzi.Item("col_ricarico", r).Value
            Dim sconto As Single = dgListiniPrezzi.Item("col_sconto", r).Value
            ' The arguments follow the insert function's parameter order, which differs from the
            ' grid's column order: name, enabled, automatic update, name-change flag, base price
            ' ID, company, price-list ID, VAT association, VAT code, markup, discount.
            SQL_INSERTInTabListiniDescrizione(
                                nomeListino,
                                possoSelezionare,
                                aggListAutomDaPrezLoft,
                                possoCambiareIlNomeListino,
                                PrezzoBase_Prz,
                                intIDAziendaCorrente,
                                IDListino,
                                ListinoAssociatoAliquota,
                                 IDCodIvaAssociata,
                                                             ricarico, sconto)

            r += 1
        End While

    End Sub

    ''' <summary>
    ''' Creates a TabMagazzini row named "Magazzino Principale" for intIDAziendaCorrente. Nothing
    ''' checks for an existing row, so each call adds another warehouse with the same name. The
    ''' inner handler catches failures while opening or executing; the outer one catches anything
    ''' thrown while building the connection or command. Both only show the message, so the caller
    ''' is not told that the insert failed.
    ''' </summary>
    Public Sub InserisciInTabMagazzino()


        Try

            Dim strIntestaMagazzino As String = "Magazzino Principale"
            Dim Sql As String = "INSERT INTO TabMagazzini ([Magazzino], [IDAzienda]) VALUES (@Magazzino, @IDAzienda) "

            ' This insert goes to the workshop database through DB_connessione.strConnServer,
            ' while the company archive update above uses _connectStringAMDatabase.
            Using connection As New SqlConnection(DB_connessione.strConnServer)
                Dim command As New SqlCommand(Sql, connection)

                command.Parameters.AddWithValue("@Magazzino", strIntestaMagazzino)
                command.Parameters.AddWithValue("@IDAzienda", intIDAziendaCorrente)


                Try

                    connection.Open()
                    Dim rowsAffected As Integer = command.ExecuteNonQuery()
                    Console.WriteLine(String.Format("RowsAffected: {0}", rowsAffected))
                    connection.Close()

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try

            End Using

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Writes every grid row back to its existing price-list record, matched by price-list ID.
    ''' Unlike the insert routine, it passes no company ID, only the condition built below, and the
    ''' name is trimmed before saving.
    ''' </summary>
    Public Sub AggiornaModificheInTabListiniDescrizione()

        Dim r As Integer = 0
        Dim ListinoAss As Boolean
        Dim ListinoAssociatoAliquota As Boolean
        Dim IDCodIvaAssociata As Integer
        Dim LitinoNum As Integer = 0

        While r <> dgListiniPrezzi.RowCount
            '
            'leggo da datagrid i campi 
            Dim IDListino As Integer = dgListiniPrezzi.Item(0, r).Value
            Dim nomeListino As String = dgListiniPrezzi.Item(1, r).Value
            Dim possoCambiareIlNomeListino As Boolean = dgListiniPrezzi.Item(2, r).Value
            Dim aggListAutomDaPrezLoft As Boolean = Convert.ToBoolean(dgListiniPrezzi.Item(3, r).Value)
            Dim PrezzoBase_Prz As Integer = dgListiniPrezzi.Item(5, r).Value
            Dim possoSelezionare As Boolean = dgListiniPrezzi.Item(6, r).Value
            IDCodIvaAssociata = dgListiniPrezzi.Item("nCol_IDCodIvaAssociata", r).Value
            ListinoAssociatoAliquota = CBool(dgListiniPrezzi.Item("nCol_associaAliqIva", r).Value)
            Dim ricarico As Decimal = dgListiniPrezzi.Item("col_ricarico", r).Value
            Dim sconto As Single = dgListiniPrezzi.Item("col_sconto", r).Value

            ' The condition is an SQL fragment that starts with AND, with the ID quoted as text;
            ' for ID 3 it is " AND IDListino = '3'".
            Dim Condizione As String = " AND IDListino = " & "'" & IDListino & "'"

            SQL_UPDATEInTabListiniDescrizione(
                Trim(nomeListino),
                possoSelezionare,
                aggListAutomDaPrezLoft,
                possoCambiareIlNomeListino,
                PrezzoBase_Prz,
                ListinoAssociatoAliquota,
                IDCodIvaAssociata,
                ricarico, sconto, Condizione)

            r += 1

            If possoSelezionare = True Then
                LitinoNum = LitinoNum + 1
            End If

        End While

    End Sub

    ''' <summary>
    ''' Rebuilds the shared list lstData that supplies the PrezzoBase combo column. The list holds
    ''' two fixed entries with IDs 0 and 100, followed by every enabled price list from the
    ''' database, and is bound with Descrizione shown and ID as the value. Clearing it first keeps
    ''' repeated calls from adding duplicate entries.
    ''' </summary>
    Public Sub PopolaCmbPrzBaseInDgridDaDB()

        Dim listino As String
        Dim IDListino As Integer
        Dim possoCambiareIlNomeListino As Boolean
        possoCambiareIlNomeListino = True

        Dim ds As DataSet
        ' Concatenating a Boolean inserts its text, so the filter becomes " AND abilitato =
        ' 'True'" and only enabled price lists are offered as base prices.
        ds = SQL_DSTabListiniDescrizione(" AND abilitato = " & "'" & possoCambiareIlNomeListino & "'")
        lstData.Clear()
        lstData.Add(New CL_Listini("0", "Listino Costruttore")) '<-- Visualizza descrizione in Combox Column
        lstData.Add(New CL_Listini("100", "Prezzo Acquisto")) '<-- Visualizza descrizione in Combox Column
        '
        ' Popola campo Prezzo base nella datagrid prendendo i dati listini da DB
        ' disponibili
        '
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            listino = ds.Tables(0).Rows(i).Item("Descrizione")
            IDListino = ds.Tables(0).Rows(i).Item("IDListino")
            lstData.Add(New CL_Listini(IDListino, listino)) '<-- Visualizza descrizione in Combox Column
        Next

        Dim myComboBoxCell As New DataGridViewComboBoxColumn
        ' Columns("PrezzoBase") is converted to a combo column, so that grid column must be a
        ' DataGridViewComboBoxColumn or this line throws. Once DataSource is set, each cell in the
        ' column shows the Descrizione of the lstData entry whose ID equals the cell's value.
        myComboBoxCell = dgListiniPrezzi.Columns("PrezzoBase")
        myComboBoxCell.DataSource = lstData
        myComboBoxCell.DisplayMember = "Descrizione"
        myComboBoxCell.ValueMember = "ID"

    End Sub
#End Region

#Region "UPDATE_EDIT_TO_DB"

#Region "TAB_DOCUMENTI"

#End Region

#End Region

End Class
