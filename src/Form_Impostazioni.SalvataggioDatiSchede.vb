Imports System.IO
Imports System.Data.Sql
Imports System.Data.SqlClient


Imports System.Drawing.Color

Imports ClosedXML.Excel
Imports ClosedXML

Imports System.ComponentModel

Imports System.Net.NetworkInformation
Imports Zen.Barcode

Imports Newtonsoft.Json

Partial Public Class Form_Impostazioni
    Inherits Form

    ''' <summary>
    ''' Reads the company header, the two other branches, the tax and bank data and the logo
    ''' settings from the first tab. The logo name and copy mode are stored, and the logo file is
    ''' copied, on every call. In new-company mode (Registra True, set by NuovaAzienda) the company is
    ''' inserted into AZIENDA and becomes the current one if it has the lowest ID. Otherwise the
    ''' current AZIENDA row is updated; that path then reloads the current company ID and, for any
    ''' archive other than AMDatabase, copies the key identity fields into that archive.
    ''' </summary>
    Sub AggiornaDatiScheda1()

        'VISUALIZZAZIONE DATI INTESTAZIONE
        Dim strRagSociale As String = Trim(txtRagSociale.Text)
        ' Every header value is trimmed, so a field holding only spaces is saved as an empty
        ' string.
        Dim strTel1 As String = Trim(txtTelefono1.Text)
        Dim strTel2 As String = Trim(TxtTelefono2.Text)
        Dim strTelFax As String = Trim(txtFax.Text)
        Dim strEmail As String = Trim(txtEmail.Text)
        Dim strSitoWeb As String = Trim(txtSitoWeb.Text)
        Dim strIndirizzo As String = Trim(txtIndirizzo.Text)
        Dim strCittà As String = Trim(txtCittà.Text)
        Dim strPv As String = Trim(txtPr.Text)
        Dim strCap As String = Trim(txtCAP.Text)
        Dim strNAzione As String = Trim(txtNazione.Text)
        Dim strCodNazione As String = Trim(txtCodNazione.Text)

        'VISUALIZZAZIONE DATI SEDI ALTERNATIVE
        Dim strIndirizzo_Sede1 As String = Trim(txtIndirizzo_Sede1.Text)
        Dim strCittà_Sede1 As String = Trim(txtCittà_Sede1.Text)
        Dim strProvincia_Sede1 As String = Trim(txtProvincia_Sede1.Text)
        Dim strCAP_Sede1 As String = Trim(txtCAP_Sede1.Text)
        Dim strTelefono_Sede1 As String = Trim(txtTelefono_Sede1.Text)
        Dim strFax_Sede1 As String = Trim(txtFax_Sede1.Text)

        'VISUALIZZAZIONE DATI SEDE 2
        Dim strIndirizzo_Sede2 As String = txtIndirizzo_Sede2.Text
        ' The address, city and province of the second branch are read without Trim, unlike the
        ' fields around them, so blanks typed around them reach SQL_UPDATE_AZIENDA unchanged.
        Dim strCittà_Sede2 As String = txtCittà_Sede2.Text
        Dim strProvincia_Sede2 As String = txtProvincia_Sede2.Text
        Dim strCAP_Sede2 As String = Trim(txtCap_Sede2.Text)
        Dim strTelefono_Sede2 As String = Trim(txtTelefono_Sede2.Text)
        Dim strFax_Sede2 As String = Trim(txtFax_Sede2.Text)

        'VISUALIZZAZIONE DATI FISCALI
        Dim strPIva As String = Trim(txtPIVA.Text)
        Dim strCF As String = Trim(txtCF.Text)
        Dim strNumCCIAA As String = Trim(txtNumCCIAA.Text)
        Dim strAttività As String = Trim(txtAttività.Text)
        Dim strAmministratore As String = Trim(txtAmministratore.Text)

        Dim strBanca As String = Trim(txtBanca.Text)
        Dim strCodiceIBAN As String = Trim(txtCodIBAN.Text)

        '*** PATH LOGO
        Dim strPathLogo As String = Trim(txtPathFIleLogo.Text)

        Dim strCapSociale As String = Trim(txtCapitaleSociale.Text)
        Dim strPEC As String = Trim(txtPEC.Text)

        Dim strNomeFileLogo As String
        ' An empty name box becomes Nothing rather than an empty string, and that Nothing is what
        ' _AggnomeFileLogo receives below.
        If Len2(txtNomeFileLogo.Text) = 0 Then
            strNomeFileLogo = Nothing
        Else
            strNomeFileLogo = Trim(txtNomeFileLogo.Text)
        End If
        Dim strPAthNomeFileLOGO As String
        ' The source path follows the same rule: empty becomes Nothing, and an empty path also
        ' makes the copy step below skip the file.
        If Len2(txtPathFIleLogo.Text) = 0 Then
            strPAthNomeFileLOGO = Nothing
        Else
            strPAthNomeFileLOGO = Trim(txtPathFIleLogo.Text)
        End If
        ' The logo name is stored before the copy mode is checked, so it is saved whether or not
        ' the file gets copied.
        Call _AggnomeFileLogo(strNomeFileLogo)
        ' With the local-copy option the logo is kept under the program folder. Otherwise only the
        ' mode "NoCopia" is stored and the file stays where the user picked it.
        If opzCopiaLogoLocale.Checked = True Then
            Call _AggtipologiaPathLogo("Locale")

            ' The target folder is the application directory, then strCartellaArchivio, then the
            ' fixed subfolder ImmagineLogo. It is created on first use so the copy below has a
            ' place to land.
            Dim diArchivio As String = My.Application.Info.DirectoryPath + "\" + strCartellaArchivio + "\ImmagineLogo"
            'Controllo se esiste la cartella
            If Not Directory.Exists(diArchivio) Then
                Directory.CreateDirectory(diArchivio)
            End If

            'controllo se esiste il file
            If Not Len2(strPAthNomeFileLOGO) = 0 Then
                If Not File.Exists(diArchivio + "\" + strNomeFileLogo) Then

                    File.Copy(strPAthNomeFileLOGO, diArchivio + "\" + strNomeFileLogo, True)
                End If
            End If
        Else
            Call _AggtipologiaPathLogo("NoCopia")
        End If

        ' The flag is read here, before the Registra check, for the insert or the update below.
        Dim bitIvaPerCassa As Boolean
        bitIvaPerCassa = opzIvaPerCassa.Checked

        ' In new-company mode the company is inserted, with the same values the update below
        ' passes (PEC excepted: SQL_INSERT_AZIENDA has no slot for it).
        If Registra = True Then
            SQL_INSERT_AZIENDA(strRagSociale, strTel1, strTel2, strTelFax, strEmail, strSitoWeb, strIndirizzo, strCittà, strPv, strCap,
                               strIndirizzo_Sede1, strCittà_Sede1, strProvincia_Sede1, strCAP_Sede1, strTelefono_Sede1, strFax_Sede1,
                               strIndirizzo_Sede2, strCittà_Sede2, strProvincia_Sede2, strCAP_Sede2, strTelefono_Sede2, strFax_Sede2,
                               strPIva, strCF, strNumCCIAA, strAttività, strAmministratore, 0, strBanca, strCodiceIBAN, "", "", "", "", "", "",
                               strPathLogo, bitIvaPerCassa, strNAzione, strCodNazione, strCapSociale)
            intIDAziendaCorrente = cl._sqlScalar_int("SELECT MIN(IDAzienda) AS UltimoID FROM AZIENDA", Nothing)
        End If

        If Registra = False Then
            ' Arguments are positional. The literal 0 and the six empty strings fill slots between
            ' the IBAN and the logo path that this form does not edit, so adding or moving a
            ' parameter of SQL_UPDATE_AZIENDA means recounting this list.
            SQL_UPDATE_AZIENDA(strRagSociale,
                                   strTel1,
                                   strTel2,
                                   strTelFax,
                                   strEmail,
                                   strSitoWeb,
                                   strIndirizzo,
                                   strCittà,
                                   strPv,
                                   strCap,
                                   strIndirizzo_Sede1,
                                   strCittà_Sede1,
                                   strProvincia_Sede1,
                                   strCAP_Sede1,
                                   strTelefono_Sede1,
                                   strFax_Sede1,
                                   strIndirizzo_Sede2,
                                   strCittà_Sede2,
                                   strProvincia_Sede2,
                                   strCAP_Sede2,
                                   strTelefono_Sede2,
                                   strFax_Sede2,
                                   strPIva,
                                   strCF,
                                   strNumCCIAA,
                                   strAttività,
                                   strAmministratore,
                                   0,
                                   strBanca,
                                   strCodiceIBAN,
                                   "",
                                   "",
                                   "",
                                   "",
                                   "",
                                   "",
                                   strPathLogo,
                                   bitIvaPerCassa,
                                   strNAzione,
                                   strCodNazione,
                                   strCapSociale,
                                   strPEC)
            ' The current company is the lowest IDAzienda in the table, not the row just edited.
            ' With rows 1 and 4, intIDAziendaCorrente becomes 1.
            intIDAziendaCorrente = cl._sqlScalar_int("SELECT MIN(IDAzienda) AS UltimoID FROM AZIENDA", Nothing)

            ' The archive name of that company decides the next step; the ID is placed into the
            ' query text as a quoted value.
            Dim strNomeArchivioCorrente As String = cl.sqlScalar_str("SELECT NomeArchivio FROM AZIENDA WHERE IDAzienda ='" & intIDAziendaCorrente & "'")
            ' Only an archive with a name other than AMDatabase gets the name, VAT number, tax
            ' code, address and city copied by Sql_AggiornaDatiINNuovoArchivio.
            If Not strNomeArchivioCorrente = "AMDatabase" Then
                Call Sql_AggiornaDatiINNuovoArchivio(strRagSociale,
                                                     strPIva,
                                                     strCF,
                                                     strIndirizzo,
                                                     strCittà,
                                                     strNomeArchivioCorrente)
            End If


        End If
    End Sub
    ''' <summary>
    ''' Saves the second tab. Numeric defaults, document and stock options, account codes and
    ''' decimals go into TAB_PARAMETRI in one parameterised UPDATE. Barcode types, attachment paths,
    ''' deadline notices, currency, POS payment buttons, grid colours and the HTTP timeout each go
    ''' through their own helper. An empty ID box becomes 0, while a filled box must hold an
    ''' integer: CInt and Convert.ToInt32 throw on other text, and a throw stops every save that
    ''' follows it.
    ''' </summary>
    Sub AggiornaDatiScheda2()

        Dim intIDAliquNonImpostata As Integer
        ' Example: an empty txtIDCodIva gives 0, "5" gives 5, and "abc" raises
        ' InvalidCastException before anything is written.
        If Len2(txtIDCodIva.Text) = 0 Then intIDAliquNonImpostata = 0 Else intIDAliquNonImpostata = CInt(txtIDCodIva.Text)

        Dim strIDUmNonImpostata As Integer
        If Len2(txtIDUMPredef.Text) = 0 Then strIDUmNonImpostata = 0 Else strIDUmNonImpostata = CInt(txtIDUMPredef.Text)

        Dim strUmPesoPredef As String
        If Len2(txtUmPredefPeso.Text) = 0 Then strUmPesoPredef = "" Else strUmPesoPredef = Trim(txtUmPredefPeso.Text)

        Dim intIDCategNonImpostata As Integer
        If Len2(txtIDCategPredef.Text) = 0 Then intIDCategNonImpostata = 0 Else intIDCategNonImpostata = CInt(txtIDCategPredef.Text)

        Dim intIDMagazzinoNonImpostata As Integer
        If Len2(txtIDMagazzinoPredef.Text) = 0 Then intIDMagazzinoNonImpostata = 0 Else intIDMagazzinoNonImpostata = CInt(txtIDMagazzinoPredef.Text)

        Dim strMovimentaArtSottoScorta As Boolean = opzMovimentaArtSottoScorta.Checked()

        ' The three price options are checked in this order and only the first checked one is
        ' stored. With none checked, the existing PrezzoArticoloInDoc value is left as it was.
        If opzPrzListinoEScNominativo.Checked = True Then
            Call _Agg_StatoCampoTesto("PrezzoArticoloInDoc", "", "opzPrzListinoEScNominativo")
        ElseIf opzPrzEScAssociati.Checked = True Then
            Call _Agg_StatoCampoTesto("PrezzoArticoloInDoc", "", "opzPrzEScAssociati")
        ElseIf opzUltimoPrezzoCliente.Checked = True Then
            Call _Agg_StatoCampoTesto("PrezzoArticoloInDoc", "", "opzUltimoPrezzoCliente")
        End If

        Dim strIncrQuantitòSullaRiga As Boolean = opzIncrQuantitòSullaRiga.Checked()
        Dim strInsLottoConScadImmediata As Boolean = opzInsLottoConScadImmediata.Checked()
        Dim strLogin As Boolean = opzLogin.Checked()
        Dim strCodFiscaleObbligatorio As Boolean = opzCodFiscaleObbligatorio.Checked()
        Dim strPivaObbligatorio As Boolean = opzPivaObbligatorio.Checked()

        Dim intIDContoAcqPredef As Integer
        If Len2(txtIDContoAcq.Text) = 0 Then intIDContoAcqPredef = 0 Else intIDContoAcqPredef = Convert.ToInt32(txtIDContoAcq.Text)

        Dim intIDContoServiziPredef As Integer
        If Len2(txtIDContoServizi.Text) = 0 Then intIDContoServiziPredef = 0 Else intIDContoServiziPredef = Convert.ToInt32(txtIDContoServizi.Text)

        Dim intIDContoVendPredef As Integer
        If Len2(txtIDContoVendite.Text) = 0 Then intIDContoVendPredef = 0 Else intIDContoVendPredef = Convert.ToInt32(txtIDContoVendite.Text)

        Dim strContEBanca As String = Trim(txtCodContropEBanca.Text)
        Dim strContUBanca As String = Trim(txtCodContropUBanca.Text)
        Dim strContECassa As String = Trim(txtCodContropECassa.Text)
        Dim strContUCassa As String = Trim(txtCodContropUCassa.Text)

        Dim sngRitAcconto As Single
        ' CSng parses with the current culture, so where the decimal separator is a comma, "4,5"
        ' is read as 4.5.
        If Len2(txtRitAcconto.Text) = 0 Then sngRitAcconto = 0 Else sngRitAcconto = CSng(txtRitAcconto.Text)

        Dim strAvvisQtaInferiore As Boolean = opzAvvisaQtaInferiore.Checked()
        Dim strecocontributo As Boolean = opzEcoContributo.Checked()
        Dim strCentriCosto As Boolean = opzCentriDiCosto.Checked()

        ' These three combos must hold a number, because Convert.ToInt32 throws FormatException on
        ' empty or non-numeric text.
        Dim strNumDecPrezzi = Convert.ToInt32(cmbNumDecPrezzi.Text)
        Dim strNumDecQta = Convert.ToInt32(cmbNumDecimaliQta.Text)
        Dim strNumDecTotDoc = Convert.ToInt32(cmbNumDecTotDoc.Text)

        Dim bitGeneraBarcode As Boolean
        If Me.opzBarcodeAutom.Checked = True Then
            bitGeneraBarcode = True
        Else
            bitGeneraBarcode = False
        End If

        Dim strCodicePartBarcode As String = Trim(txtBarcodePartenza.Text).ToString

        'Ora disattivo tutti i barcode della lista e attivo quello selezionato dall'utente
        cl.UpdateQuery("UPDATE TabTipiBarcode SET [predefinito] = 'False'")
        cl.UpdateQuery("UPDATE TabTipiBarcode SET [predefinito] = 'True' WHERE ID = '" & cmbTipoBarcode.SelectedValue & "'")
        'Il codice parte di default del tipo di barcode 1 è quello immesso dall utete in txtBarcodePartenza
        If txtBarcodePartenza.Visible = True Then
            ' The starting code is written only while its box is visible, and single quotes are
            ' doubled so a value like A'B is stored as typed.
            cl.UpdateQuery("UPDATE TabTipiBarcode SET [CodiceFisso] = '" & strCodicePartBarcode.Replace("'", "''") & "' WHERE ID = '" & cmbTipoBarcode.SelectedValue & "'")
        End If

        ' The statement has no WHERE clause, so every row of TAB_PARAMETRI receives these values.
        Dim SQL_AggiornaParametri As String = "UPDATE TAB_PARAMETRI SET " &
              "[AliquotaPredef] = @AliquotaPredef " &
              ",[IDUmPredef] = @IDUmPredef " &
              ",[UmPesoPredef] = @UmPesoPredef" &
              ",[IDCategoriaPredef] = @IDCategoriaPredef" &
              ",[IDMagazzinoPredef] = @IDMagazzinoPredef" &
              ",[MovimentaArticoloQtaZero] = @MovimentaArticoloQtaZero" &
              ",[IncrementaQtaInRigaDoc] = @IncrementaQtaInRigaDoc" &
              ",[ProponiLottoScadImmediata] = @ProponiLottoScadImmediata" &
              ",[DBAttivaLogin] = @DBAttivaLogin" &
              ",[verificaInsCodFiscale] = @verificaInsCodFiscale" &
              ",[verificaInsPiva] = @verificaInsPiva" &
              ",[IDContoAcq] = @IDContoAcq" &
              ",[IDContoVend] = @IDContoVend" &
              ",[IDContoServ] = @IDContoServ" &
              ",[CodContoEBanca] = @CodContoEBanca" &
              ",[CodContoUBanca] = @CodContoUBanca" &
              ",[CodContoECassa] = @CodContoECassa" &
              ",[CodContoUCassa] = @CodContoUCassa" &
              ",[PercRitAcconto] = @PercRitAcconto" &
              ",[AvvisaQtaInferiore] = @AvvisaQtaInferiore" &
              ",[EcoContributo] = @EcoContributo" &
              ",[CentriDiCosto] = @CentriDiCosto" &
              ",[NumDecPrezzo] = @NumDecPrezzo" &
              ",[NumDecQta] = @NumDecQta" &
              ",[NumDecTotaliDoc] = @NumDecTotaliDoc" &
              ",[GeneraBarcode] = @GeneraBarcode"

        ' The connection opens only after all parameters are attached, and the Using block
        ' disposes it even if ExecuteNonQuery throws.
        Using OpenDB = New SqlConnection(DB_connessione.strConnServer)
            Dim OpenComm = New SqlCommand(SQL_AggiornaParametri, OpenDB)
            ' AddWithValue takes the SQL type from the .NET value: Integer goes as int, Boolean as
            ' bit, Single as real and String as nvarchar.
            OpenComm.Parameters.AddWithValue("@AliquotaPredef", intIDAliquNonImpostata)
            OpenComm.Parameters.AddWithValue("@IDUmPredef", strIDUmNonImpostata)
            OpenComm.Parameters.AddWithValue("@UmPesoPredef", strUmPesoPredef)
            OpenComm.Parameters.AddWithValue("@IDCategoriaPredef", intIDCategNonImpostata)
            OpenComm.Parameters.AddWithValue("@IDMagazzinoPredef", intIDMagazzinoNonImpostata)
            OpenComm.Parameters.AddWithValue("@MovimentaArticoloQtaZero", strMovimentaArtSottoScorta)
            OpenComm.Parameters.AddWithValue("@IncrementaQtaInRigaDoc", strIncrQuantitòSullaRiga)
            OpenComm.Parameters.AddWithValue("@ProponiLottoScadImmediata", strInsLottoConScadImmediata)
            OpenComm.Parameters.AddWithValue("@DBAttivaLogin", strLogin)
            OpenComm.Parameters.AddWithValue("@verificaInsCodFiscale", strCodFiscaleObbligatorio)
            OpenComm.Parameters.AddWithValue("@verificaInsPiva", strPivaObbligatorio)
            OpenComm.Parameters.AddWithValue("@IDContoAcq", intIDContoAcqPredef)
            OpenComm.Parameters.AddWithValue("@IDContoVend", intIDContoVendPredef)
            OpenComm.Parameters.AddWithValue("@IDContoServ", intIDContoServiziPredef)
            OpenComm.Parameters.AddWithValue("@CodContoEBanca", strContEBanca)
            OpenComm.Parameters.AddWithValue("@CodContoUBanca", strContUBanca)
            OpenComm.Parameters.AddWithValue("@CodContoECassa", strContECassa)
            OpenComm.Parameters.AddWithValue("@CodContoUCassa", strContUCassa)
            OpenComm.Parameters.AddWithValue("@PercRitAcconto", sngRitAcconto)
            OpenComm.Parameters.AddWithValue("@AvvisaQtaInferiore", strAvvisQtaInferiore)
            OpenComm.Parameters.AddWithValue("@EcoContributo", strecocontributo)
            OpenComm.Parameters.AddWithValue("@CentriDiCosto", strCentriCosto)
            OpenComm.Parameters.AddWithValue("@NumDecPrezzo", strNumDecPrezzi)
            OpenComm.Parameters.AddWithValue("@NumDecQta", strNumDecQta)
            OpenComm.Parameters.AddWithValue("@NumDecTotaliDoc", strNumDecTotDoc)
            OpenComm.Parameters.AddWithValue("@GeneraBarcode", bitGeneraBarcode)
            OpenDB.Open()
            Dim rowsAffected As Integer = OpenComm.ExecuteNonQuery()
            ' The affected row count only goes to the console and nothing checks it, so an UPDATE
            ' that matches no row raises no error.
            Console.WriteLine("RowsAffected: {0}", rowsAffected)
            OpenDB.Close()
        End Using


        'ARTICOLI
        Call _AggiornaPathFileRegNoteArtDaOrdinare(Trim(txtPathArticoliDaOrdinare.Text))
        ' Each article option is passed straight from its control state to its own helper,
        ' independent of the UPDATE above.
        Call _Agg_AutoSizeRows(opzAutoSizeRows.Checked)
        Call _Agg_GestLottiSeriali(chkAbiitaLottiSeriali.Checked)
        Call _Agg_DataProdLottoUgualeADataDoc(opzDataProduzLotto.Checked)
        Call _Agg_CaricoScaricoRapidoArtSeriale(opzCaricoRapArtConSeriale.Checked)

        ' The three attachment modes are mutually exclusive. The custom folder is saved only with
        ' Personalizzato, so a path typed while another mode is selected is not stored. With no
        ' mode checked, nothing is stored.
        If opzParNoCopiaArt.Checked = True Then
            _AggtipologiaPathArticoli("NoCopia")
        ElseIf opzParLocaleArt.Checked = True Then
            _AggtipologiaPathArticoli("Locale")
        ElseIf opzParPersonalizzArt.Checked = True Then
            _AggtipologiaPathArticoli("Personalizzato")
            _AggpathAllegatiArticoli(Trim(txtPathAllegatiImgArticoli.Text))
        End If

        'Scadenze
        Dim intNumGGPreavvScad As Integer
        ' An empty box gives 0 days of notice; non-numeric text throws.
        If Len2(txtNumGGPreavvScad.Text) = 0 Then intNumGGPreavvScad = 0 Else intNumGGPreavvScad = CInt(txtNumGGPreavvScad.Text)

        Call _AggiornaMostraScadenza(opzAvvisaScadenze.Checked)
        Call _AggiornaNumGGPreavvScad(intNumGGPreavvScad)

        'VEICOLI
        Dim intNumGGPreavvRevVeicoli As Integer
        If Len2(txtNumGGPreavvVeicoli.Text) = 0 Then intNumGGPreavvRevVeicoli = 0 Else intNumGGPreavvRevVeicoli = CInt(txtNumGGPreavvVeicoli.Text)
        ' The vehicle notice days are stored under the control name used as key.
        Call _AggIndicePredefinito("txtNumGGPreavvVeicoli", intNumGGPreavvRevVeicoli)

        'Valuta
        Dim strScritturaSmbolo As String
        ' The combo text is mapped below to the symbol that _AggTipoValuta stores.
        Dim strDescrizValuta As String = Trim(cmbValuta.Text)

        ' Example: "$ (Dollaro)" stores "$". Both Swiss franc entries are accepted, giving "CHF"
        ' or "Fr". Any text not listed, an empty combo included, stores an empty string.
        Select Case strDescrizValuta
            Case "€ (Euro)"
                strScritturaSmbolo = "€"
            Case "$ (Dollaro)"
                strScritturaSmbolo = "$"
            Case "£ (Sterlina)"
                strScritturaSmbolo = "£"
            Case "¥ (Yen)"
                strScritturaSmbolo = "¥"
            Case "CHF (Franco Svizzero)"
                strScritturaSmbolo = "CHF"
            Case "Fr (Franco Svizzero)"
                strScritturaSmbolo = "Fr"
            Case Else
                strScritturaSmbolo = ""
        End Select

        Call _AggTipoValuta(strScritturaSmbolo)

        'FILE GENERAZIONE FILE PDF
        Call _AggiornaPath_PDF(Trim(txtPercorsoFilePDF.Text))

        'PERCORSO ALLEGATI DOCUMENTI
        If opzParNoCopiaDoc.Checked = True Then
            _AggtipologiaPathDocumenti("NoCopia")
        ElseIf opzParLocaleDoc.Checked = True Then
            _AggtipologiaPathDocumenti("Locale")
        ElseIf opzParPersonalizzDoc.Checked = True Then
            _AggtipologiaPathDocumenti("Personalizzato")
            _AggpathAllegatoDocumenti(Trim(txtPathAllegatiDoc.Text))
        End If

        'PAGAMENTI PREFERITI VB POINT 1-------------------------------------------------------------------------------------
        If Len2(txtDescrBtn1ModPagVB.Text) = 0 Then    'IDModPag1
            Call _AggiornaIDModPag1(0)
            Call _AggiornaDescr1("")
        Else
            Call _AggiornaIDModPag1(CInt(txtIDModPag1.Text))
            Call _AggiornaDescr1(Trim(txtDescrBtn1ModPagVB.Text))
        End If

        'PAGAMENTI PREFERITI VB POINT 2------------------------------------------------------------------------------------
        If Len2(txtDescrBtn2ModPagVB.Text) = 0 Then    'IDModPag2
            Call _AggiornaIDModPag2(0)
            Call _AggiornaDescr2("")
        Else
            Call _AggiornaIDModPag2(CInt(txtIDModPag2.Text))
            Call _AggiornaDescr2(Trim(txtDescrBtn2ModPagVB.Text))
        End If

        'PAGAMENTI PREFERITI VB POINT 3-------------------------------------------------------------------------------------
        If Len2(txtDescrBtn3ModPagVB.Text) = 0 Then    'IDModPag3
            Call _AggiornaIDModPag3(0)
            Call _AggiornaDescr3("")
        Else
            Call _AggiornaIDModPag3(CInt(txtIDModPag3.Text))
            Call _AggiornaDescr3(Trim(txtDescrBtn3ModPagVB.Text))
        End If

        'PAGAMENTI PREFERITI VB POINT 4-------------------------------------------------------------------------------------
        If Len2(txtDescrBtn4ModPagVB.Text) = 0 Then    'IDModPag4
            Call _AggiornaIDModPag4(0)
            Call _AggiornaDescr4("")
        Else
            Call _AggiornaIDModPag4(CInt(txtIDModPag4.Text))
            Call _AggiornaDescr4(Trim(txtDescrBtn4ModPagVB.Text))
        End If

        ' Colours are saved as the decimal text of their 32-bit ARGB value. Opaque white, for
        ' instance, is FFFFFFFF and is stored as "-1".
        Call _Agg_BackColorDgDettagli("ColSfondoDGDettagli", CStr(dgTestDoc.BackgroundColor.ToArgb))

        Call _Agg_BackColorDgDettagli("ColRIgheDgDettagli", CStr(dgTestDoc.RowsDefaultCellStyle.BackColor.ToArgb))

        Call _Agg_InsRapidoBarcodeInDoc(chkInsRapidoBarcodeInDOc.Checked)

        ' The checkbox state is stored under the control name through the generic checkbox helper,
        ' with an empty second argument.
        Call _Agg_StatoCheckBox("chkLineeDescrInclusione", "", chkLineeDescrInclusione.Checked)

        ' The timeout is passed as the raw combo text; any parsing is left to SaveHttpTime.
        Call StatoConnessione.SaveHttpTime(cmbTimeout.Text)

        ' This runs last, so it sees every setting stored above.
        Call SettingsManager.EsportaSettings()

    End Sub

    ''' <summary>
    ''' Saves the price-list tab. During registration it creates the price-list descriptions and the
    ''' warehouse. Otherwise it inserts descriptions only when SQL_ContaRecord_TabListiniDescrizione
    ''' finds none, and updates the edited rows when some exist. VisualizzaListiniAbilitati runs on
    ''' every path, after the write, to redraw the list.
    ''' </summary>
    Sub AggiornaDatiScheda3()

        If Registra = True Then
            Call InserisciInTabDescrizioneListiniPerAzienda()
            Call InserisciInTabMagazzino()
            Call VisualizzaListiniAbilitati()

        Else

            ' A count of 0 means no description rows exist yet, so this path creates them instead
            ' of updating.
            If SQL_ContaRecord_TabListiniDescrizione(Nothing) = 0 Then
                Call InserisciInTabDescrizioneListiniPerAzienda()
                Call VisualizzaListiniAbilitati()
            Else
                Call AggiornaModificheInTabListiniDescrizione()
                Call VisualizzaListiniAbilitati()
            End If
        End If

    End Sub


    ''' <summary>
    ''' Lets the user pick the folder for the receipt file and writes the chosen path into
    ''' txtPercorsoECR.
    ''' </summary>
    Private Sub btnPathFileScontrino_Click(sender As Object, e As EventArgs) Handles btnPathFileScontrino.Click

        Dim fsdScontrino As New FolderBrowserDialog
        Dim myStream As String

        fsdScontrino.Description = "Salva il file dello scontrino in: "

        If fsdScontrino.ShowDialog = DialogResult.OK Then
            ' The selected path then has doubled backslashes collapsed after any leading network
            ' prefix, so a\\b is shown as a\b while \\server\share keeps its prefix.
            myStream = fsdScontrino.SelectedPath()

            'Restituisce il pathname che risulta selezionato nella directory di file management.
            txtPercorsoECR.Text = If(myStream.StartsWith("\\"), "\\" & myStream.Substring(2).Replace("\\", "\"), myStream.ToString.Replace("\\", "\"))

        End If

        ' The save runs after the dialog whether it was confirmed or cancelled, and only while
        ' bitAttivaModificaInSkDoc is True.
        If bitAttivaModificaInSkDoc = True Then Call AggiornaImpostazioniDoc()

    End Sub
    ''' <summary>
    ''' Opens the column setup for the document type in the selected grid row; with an empty grid
    ''' nothing happens.
    ''' </summary>
    Private Sub btnVisColonneInDoc_Click(sender As Object, e As EventArgs)


        If dgElencoDoc.Rows.Count = 0 Then
        Else
            Dim Riga As Integer
            Riga = dgElencoDoc.CurrentRow.Index
            ' The document type ID comes from the current row's col_IDTipoDocumento cell and is
            ' handed to FrmImpostaCol together with this form's name.
            Dim intIDTipoDoc As Integer = dgElencoDoc.Item("col_IDTipoDocumento", Riga).Value

            Dim FormVisColDocAMDatabase As New FrmImpostaCol
            With FormVisColDocAMDatabase
                .Owner = Me                             ' il riferimento al form proprietario
                .FormChiamante = Me.Name
                .intIDTipoDOc = intIDTipoDoc
                .ShowDialog()                          ' ShowDialog permette di bloccare il lavoro sulla Form chiamante
            End With

        End If
    End Sub
    ''' <summary>
    ''' Unlike the combo and text handlers further down, these click handlers save the document
    ''' settings at once, without checking bitAttivaModificaInSkDoc.
    ''' </summary>
    Private Sub opzVisPrzIvati_Click(sender As Object, e As EventArgs) Handles opzVisPrzIvati.Click
        Call AggiornaImpostazioniDoc()

    End Sub


    Private Sub opzVisColNumColli_Click(sender As Object, e As EventArgs) Handles opzVisColNumColli.Click
        Call AggiornaImpostazioniDoc()

    End Sub

    Private Sub bitVisIntestazioneAzienda_Click(sender As Object, e As EventArgs) Handles bitVisIntestazioneAzienda.Click
        Call AggiornaImpostazioniDoc()

    End Sub

    Private Sub bitNonVisTotIvatiInStampa_Click(sender As Object, e As EventArgs) Handles bitNonVisTotIvatiInStampa.Click
        Call AggiornaImpostazioniDoc()

    End Sub
    Private Sub opzNascondiDataScadLotto_Click(sender As Object, e As EventArgs) Handles opzNascondiDataScadLotto.Click
        Call AggiornaImpostazioniDoc()

    End Sub
    Private Sub opzNascondiDataProdLotto_Click(sender As Object, e As EventArgs) Handles opzNascondiDataProdLotto.Click
        Call AggiornaImpostazioniDoc()

    End Sub
    Private Sub opzMOstraSkInteroVB_Click(sender As Object, e As EventArgs) Handles opzMOstraSkInteroVB.Click
        Call AggiornaImpostazioniDoc()

    End Sub
    Private Sub chk_AggPrzAcq_Click(sender As Object, e As EventArgs) Handles chk_AggPrzAcq.Click
        Call AggiornaImpostazioniDoc()


    End Sub
    Private Sub chkSalvaModifDocSenzaConferma_Click(sender As Object, e As EventArgs) Handles chkSalvaModifDocSenzaConferma.Click

        Call AggiornaImpostazioniDoc()

    End Sub
    Private Sub opzInFattcaricoInsPrzUltimoMovim_Click(sender As Object, e As EventArgs)
        Call AggiornaImpostazioniDoc()

    End Sub
    Private Sub opzInFattcaricoInsPrzUltimoFatt_Click(sender As Object, e As EventArgs)
        Call AggiornaImpostazioniDoc()

    End Sub
    ''' <summary>
    ''' SelectedIndexChanged also fires when code fills or changes the list. The flag check keeps
    ''' any such change from being saved while bitAttivaModificaInSkDoc is False.
    ''' </summary>
    Private Sub cmbListinoPredef_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbListinoPredef.SelectedIndexChanged

        If bitAttivaModificaInSkDoc = True Then Call AggiornaImpostazioniDoc()

    End Sub
    ''' <summary>
    ''' SelectionChangeCommitted is raised for a choice made by the user, yet these handlers still
    ''' save only while bitAttivaModificaInSkDoc is True.
    ''' </summary>
    Private Sub cmbPagPredefVB_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbPagPredefVB.SelectionChangeCommitted

        If bitAttivaModificaInSkDoc = True Then Call AggiornaImpostazioniDoc()

    End Sub
    Private Sub cmbPortaCom_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbPortaCom.SelectionChangeCommitted

        If bitAttivaModificaInSkDoc = True Then Call AggiornaImpostazioniDoc()

    End Sub
    Private Sub cmbModRegCassa_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbModRegCassa.SelectionChangeCommitted

        If bitAttivaModificaInSkDoc = True Then Call AggiornaImpostazioniDoc()

    End Sub
    ''' <summary>
    ''' Validated fires after focus leaves the box and validation passes, so each text is saved once
    ''' per edit rather than on every keystroke, and only while the flag is True.
    ''' </summary>
    Private Sub txtNotePredefPiePagina_Validated(sender As Object, e As EventArgs) Handles txtNotePredefPiePagina.Validated

        If bitAttivaModificaInSkDoc = True Then Call AggiornaImpostazioniDoc()

    End Sub

    Private Sub txtNoteGenPredef_Validated(sender As Object, e As EventArgs) Handles txtNoteGenPredef.Validated

        If bitAttivaModificaInSkDoc = True Then Call AggiornaImpostazioniDoc()

    End Sub

    Private Sub txtIDCassa_Validated(sender As Object, e As EventArgs) Handles txtIDCassa.Validated

        If bitAttivaModificaInSkDoc = True Then Call AggiornaImpostazioniDoc()

    End Sub
    Private Sub txtCodAttivazioneECR_Validated(sender As Object, e As EventArgs) Handles txtCodAttivazioneECR.Validated

        If bitAttivaModificaInSkDoc = True Then Call AggiornaImpostazioniDoc()

    End Sub

    Private Sub txtIntestazioneDocStampa_Validated(sender As Object, e As EventArgs) Handles txtIntestazioneDocStampa.Validated

        If bitAttivaModificaInSkDoc = True Then Call AggiornaImpostazioniDoc()

    End Sub
    ''' <summary>
    ''' Each report model option redraws the panel and saves the model through VisInfoTiporeport.
    ''' </summary>
    Private Sub opzReportPredef_Click(sender As Object, e As EventArgs) Handles opzReportPredef.Click
        Call VisInfoTiporeport()
    End Sub

    Private Sub opzReportPredefColCategoria_Click(sender As Object, e As EventArgs) Handles opzReportPredefColCategoria.Click
        Call VisInfoTiporeport()
    End Sub

    Private Sub opzModReport4_Click(sender As Object, e As EventArgs) Handles opzModReport4.Click
        Call VisInfoTiporeport()
    End Sub

    ''' <summary>
    ''' Rebuilds the report-model panel from the three model options. It first hides every control
    ''' tied to opzModReport4, then shows the arrow and description for the checked option. For
    ''' opzModReport4 it also reveals the footer-logo controls and the per-document checkboxes. It
    ''' always ends with SalvataggioModelliReport, so every call both redraws and saves.
    ''' </summary>
    Sub VisInfoTiporeport()

        ' Hiding all footer-logo controls up front means that switching back to another model
        ' leaves none of them visible.
        lblInfoLogopiePagina.Visible = False
        txtPathLogoPiePagina.Visible = False
        btnLogoPiePagina.Visible = False
        btnDelLogoPiePagina.Visible = False
        imgLogoPieModRep4.Visible = False
        opzDDTMod4.Visible = False
        opzOrdiniVenditaMod4.Visible = False
        opzPreventiviVenditaMod4.Visible = False

        ' Only one branch runs. If no option is checked, the arrows keep their previous visibility
        ' and the label keeps its old text.
        If opzReportPredef.Checked = True Then
            frecciaMod1.Visible = True
            frecciaMod2.Visible = False
            frecciaMod4.Visible = False
            lblAvvisoTipoReport.Text = "Report Predefinito" + vbNewLine + _
                      "Stampa colonne: codice articolo, Descrizione articolo, Unità Misura, Qta, Prezzo Unit., Sconto, Importo Totale, Cod. Iva " + vbNewLine + _
                     "Il prezzo Unitario verrà stampato Ivato secondo la scelta di visualizzazione della form." + vbNewLine + _
                     "La scheda di trasporto verrà stampata nelle fattura Accompagnatoria se l'opzione è selezionata"
        ElseIf opzReportPredefColCategoria.Checked = True Then
            frecciaMod1.Visible = False
            frecciaMod2.Visible = True
            frecciaMod4.Visible = False
            lblAvvisoTipoReport.Text = "Report Modello 2 - stampa colonna categoria" + vbNewLine + _
                          "Stampa colonne: categoria articolo, Descrizione articolo, Unità Misura, Qta, Prezzo Unit., Sconto, Importo Totale, Cod. Iva " + vbNewLine + _
                     "Il prezzo Unitario verrà stampato Ivato secondo la scelta di visualizzazione della form."

        ElseIf opzModReport4.Checked = True Then

            frecciaMod1.Visible = False
            frecciaMod2.Visible = False
            frecciaMod4.Visible = True
            lblAvvisoTipoReport.Text = "Report Modello 3 -> Logo centrato (190 x 19) nell'Intestazione e dati Azienda nel piè di pagina" + vbNewLine + _
                           "Stampa colonne: codice articolo, Descrizione articolo, Unità Misura, Qta, Prezzo Unit., Sconto, Importo Totale, Cod. Iva " + vbNewLine + _
                     "Il prezzo Unitario verrà stampato Ivato secondo la scelta di visualizzazione della form." + vbNewLine + _
                     "La scheda di trasporto verrà stampata nelle fattura Accompagnatoria se l'opzione è selezionata"
            lblInfoLogopiePagina.Visible = True
            txtPathLogoPiePagina.Visible = True
            btnLogoPiePagina.Visible = True
            btnDelLogoPiePagina.Visible = True
            imgLogoPieModRep4.Visible = True

            'Log Path logo pie pina
            If Len2(Trim(_pathFileLogoPiePagina())) = 0 Then
                txtPathLogoPiePagina.Text = Nothing
                imgLogoPieModRep4.ImageLocation = Nothing

            Else
                txtPathLogoPiePagina.Text = Trim(_pathFileLogoPiePagina())
                imgLogoPieModRep4.ImageLocation = Trim(_pathFileLogoPiePagina())
            End If


            opzDDTMod4.Visible = True
            opzOrdiniVenditaMod4.Visible = True
            opzPreventiviVenditaMod4.Visible = True

        End If

        'VERIFICO SE DEVO ANCHE AGGIORNARE IL MODELLO DI STAMPA ATTUALMENTE SELEZIONATO
        Call SalvataggioModelliReport()

    End Sub
    ''' <summary>
    ''' Each of these checkboxes stores its own state as soon as it is clicked; they are visible
    ''' only while opzModReport4 is selected.
    ''' </summary>
    Private Sub opzDDTMod4_Click(sender As Object, e As EventArgs) Handles opzDDTMod4.Click
        Call _AggiornaDDTMod4(opzDDTMod4.Checked)

    End Sub

    Private Sub opzOrdiniVenditaMod4_Click(sender As Object, e As EventArgs) Handles opzOrdiniVenditaMod4.Click
        Call _AggiornaOrdiniMod4(opzOrdiniVenditaMod4.Checked)
    End Sub

    Private Sub opzPreventiviVenditaMod4_Click(sender As Object, e As EventArgs) Handles opzPreventiviVenditaMod4.Click
        Call _AggiornaPreventiviMod4(opzPreventiviVenditaMod4.Checked)
    End Sub

End Class
