Imports System.Data.OleDb
Imports ObveVik.Form_MenuPrincipale

Partial Public Class Form_Impostazioni
    Inherits Form

    ''' <summary>
    ''' Fills the controls of the second settings tab from three sources: per-key values returned by
    ''' the underscore helpers, the rows of TAB_PARAMETRI, and lookups in Tab_TipoConto. The four
    ''' bank and cash codes are captured inside the parameter loop but used only after it. If
    ''' TAB_PARAMETRI has no rows, they stay Nothing, which the &amp; operator joins as empty
    ''' strings in the final query.
    ''' </summary>
    Public Sub DatiScheda2()
        ' Contra-account codes for bank and cash, one "U" and one "E" of each. They are filled
        ' from the parameter row and later matched against CodContropartita to fill the matching
        ' text boxes.
        Dim CodContoUbanca, CodContoEBanca, CodContoUCassa, CodContoECassa As String

        'Opzioni Riepiloghi
        chkMaxDocVendita.Checked = _VisStatoCheckBox("chkMaxDocVendita", "")
        ' Each checkbox takes its state from _VisStatoCheckBox, called with its own key and an
        ' empty second argument.
        chkMaxDocAcquisti.Checked = _VisStatoCheckBox("chkMaxDocAcquisti", "")
        chkMaxRicercaArticoli.Checked = _VisStatoCheckBox("chkMaxRicercaArticoli", "")
        chkMaxElencoArticoli.Checked = _VisStatoCheckBox("chkMaxElencoArticoli", "")
        chkMaxMovimentiArticoli.Checked = _VisStatoCheckBox("chkMaxMovimentiArticoli", "")
        chkMaxInventario.Checked = _VisStatoCheckBox("chkMaxInventario", "")
        chkMaxArchivioDoc.Checked = _VisStatoCheckBox("chkMaxArchivioDoc", "")
        chkMaxGestPagamenti.Checked = _VisStatoCheckBox("chkMaxGestPagamenti", "")
        chkSincEsecuzAvvio.Checked = _VisStatoCheckBox("chkSincEsecuzAvvio", "")
        ' The key passed here is not the control name. Renaming either the control or the stored
        ' key must keep "chkSincEsecuzDopoOgniRegistrazione" unchanged.
        chkSincEsecuzDopoRegistraz.Checked = _VisStatoCheckBox("chkSincEsecuzDopoOgniRegistrazione", "")
        chkCheckConnessione.Checked = _VisStatoCheckBox("chkCheckConnessione", "")
        chkAvviaRegLogAttività.Checked = _VisStatoCheckBox("chkAvviaRegLogAttività", "")
        chkAvvisaSeTargaNonInserita.Checked = _VisStatoCheckBox("chkAvvisaSeTargaNonInserita", "")

        'Parametri Connessione
        Dim Txt_timeHttpValue As String = Convert.ToString(_timeHttpValue())
        ' The timeout goes into the combo's Text rather than its selected item, so a stored value
        ' missing from the list is still shown.
        cmbTimeout.Text = Txt_timeHttpValue

        Dim ds As New DataSet
        ' The whole table is loaded, and every row writes to the same controls. With several rows,
        ' the last row's values are the ones left on screen.
        ds = cl._DataSet("Select * FROM TAB_PARAMETRI", "TAB_PARAMETRI")
        ' Tot is Rows.Count - 1, so an empty table gives -1 and the loop body never runs.
        Dim Tot As Integer = ds.Tables(0).Rows.Count - 1
        For I As Integer = 0 To Tot
            ' OrElse short-circuits, so the comparison with 0 runs only when the field is not
            ' DBNull. A null or zero default VAT falls back to SQL_RicavaIDCodIvaPredef. For
            ' example, AliquotaPredef = 0 puts the helper's ID in txtIDCodIva and
            ' SQL_RicavaDescrIva of that ID in the description box.
            If ds.Tables(0).Rows(I).Item("AliquotaPredef") Is System.DBNull.Value OrElse ds.Tables(0).Rows(I).Item("AliquotaPredef") = 0 Then
                Dim intAliqIvaPredef As Integer = SQL_RicavaIDCodIvaPredef()
                txtIDCodIva.Text = intAliqIvaPredef
                txtAliqIvaPredef.Text = SQL_RicavaDescrIva(intAliqIvaPredef)
            Else
                ' Despite its str prefix this variable is an Integer, and the field value is
                ' converted to it implicitly before both the ID box and the VAT description lookup
                ' use it.
                Dim strAliqIvaPredef As Integer = ds.Tables(0).Rows(I).Item("AliquotaPredef")
                txtIDCodIva.Text = strAliqIvaPredef
                txtAliqIvaPredef.Text = SQL_RicavaDescrIva(strAliqIvaPredef)
            End If

            If ds.Tables(0).Rows(I).Item("IDUmPredef") Is System.DBNull.Value Then
                ' A null ID clears both the ID and the description box, so nothing from an earlier
                ' row remains.
                txtIDUMPredef.Text = Nothing
                txtUmPredef.Text = Nothing
            Else
                txtIDUMPredef.Text = ds.Tables(0).Rows(I).Item("IDUmPredef")
                ' The description lookup receives the ID as the text just written to
                ' txtIDUMPredef, not the raw field value.
                txtUmPredef.Text = SQL_RicavaUMdaId(txtIDUMPredef.Text)
            End If
            If ds.Tables(0).Rows(I).Item("UmPesoPredef") Is System.DBNull.Value Then
                txtUmPredefPeso.Text = Nothing
            Else
                txtUmPredefPeso.Text = ds.Tables(0).Rows(I).Item("UmPesoPredef")
            End If

            If ds.Tables(0).Rows(I).Item("IDCategoriaPredef") Is System.DBNull.Value Then
                txtIDCategPredef.Text = Nothing
                txtCategPredef.Text = Nothing
            Else
                txtIDCategPredef.Text = ds.Tables(0).Rows(I).Item("IDCategoriaPredef")
                txtCategPredef.Text = SQL_RicavacategoriaXID(txtIDCategPredef.Text)
            End If
            If ds.Tables(0).Rows(I).Item("IDMagazzinoPredef") Is System.DBNull.Value Then
                txtIDMagazzinoPredef.Text = Nothing
                txtMagPredef.Text = Nothing
            Else
                txtIDMagazzinoPredef.Text = ds.Tables(0).Rows(I).Item("IDMagazzinoPredef")
                txtMagPredef.Text = SQL_RicavaNomeMagazzino(txtIDMagazzinoPredef.Text)
            End If
            If ds.Tables(0).Rows(I).Item("MovimentaArticoloQtaZero") Is System.DBNull.Value Then
                ' A null MovimentaArticoloQtaZero defaults to checked, unlike the other null flags
                ' in this loop, which default to unchecked.
                opzMovimentaArtSottoScorta.Checked = True
            Else
                opzMovimentaArtSottoScorta.Checked = ds.Tables(0).Rows(I).Item("MovimentaArticoloQtaZero")
            End If
            'ProponiPrezzoArticoloNominativo

            If _VisStatoCampoTesto("PrezzoArticoloInDoc", "") = "opzPrzListinoEScNominativo" Then
                ' The price-proposal choice comes from the PrezzoArticoloInDoc setting, not from
                ' the row. Each branch sets all three radio buttons explicitly, and any other
                ' stored value leaves them as they were. The setting may be read up to three
                ' times, once per ElseIf test.
                opzPrzListinoEScNominativo.Checked = True
                opzPrzEScAssociati.Checked = False
                opzUltimoPrezzoCliente.Checked = False
            ElseIf _VisStatoCampoTesto("PrezzoArticoloInDoc", "") = "opzPrzEScAssociati" Then
                opzPrzListinoEScNominativo.Checked = False
                opzPrzEScAssociati.Checked = True
                opzUltimoPrezzoCliente.Checked = False
            ElseIf _VisStatoCampoTesto("PrezzoArticoloInDoc", "") = "opzUltimoPrezzoCliente" Then
                opzPrzListinoEScNominativo.Checked = False
                opzPrzEScAssociati.Checked = False
                opzUltimoPrezzoCliente.Checked = True
            End If

            opzIncrQuantitòSullaRiga.Checked = ds.Tables(0).Rows(I).Item("IncrementaQtaInRigaDoc")
            opzInsLottoConScadImmediata.Checked = ds.Tables(0).Rows(I).Item("ProponiLottoScadImmediata")
            ' When DisabilitaPerSmart returns True, login is shown as off whatever DBAttivaLogin
            ' holds.
            If ModuloAttivaLicenza.DisabilitaPerSmart() = True Then
                opzLogin.Checked = False
            Else
                'permetti login
                opzLogin.Checked = ds.Tables(0).Rows(I).Item("DBAttivaLogin")
            End If
            If ds.Tables(0).Rows(I).Item("verificaInsCodFiscale") Is System.DBNull.Value Then
                ' A null tax-code verification flag, like the VAT-number flag below, shows as
                ' unchecked.
                opzCodFiscaleObbligatorio.Checked = False
            Else
                opzCodFiscaleObbligatorio.Checked = ds.Tables(0).Rows(I).Item("verificaInsCodFiscale")
            End If
            If ds.Tables(0).Rows(I).Item("verificaInsPiva") Is System.DBNull.Value Then
                opzPivaObbligatorio.Checked = False
            Else
                opzPivaObbligatorio.Checked = ds.Tables(0).Rows(I).Item("verificaInsPiva")
            End If


            'CONTI PREDEFINITI

            ReadTextContiPredef()

            ' ReadTextContiPredef, called just above, does not depend on the current row, so it
            ' repeats its queries for every parameter row. The four codes read here are kept for
            ' the Tab_TipoConto lookup after the loop.
            CodContoUbanca = ds.Tables(0).Rows(I).Item("CodContoUBanca")
            CodContoEBanca = ds.Tables(0).Rows(I).Item("CodContoEBanca")
            CodContoECassa = ds.Tables(0).Rows(I).Item("CodContoECassa")
            CodContoUCassa = ds.Tables(0).Rows(I).Item("CodContoUCassa")

            ' The withholding percentage is written to the text box as the field's converted text.
            txtRitAcconto.Text = ds.Tables(0).Rows(I).Item("PercRitAcconto")

            opzAvvisaQtaInferiore.Checked = ds.Tables(0).Rows(I).Item("AvvisaQtaInferiore")
            opzEcoContributo.Checked = ds.Tables(0).Rows(I).Item("EcoContributo")
            If ds.Tables(0).Rows(I).Item("CentriDiCosto") Is System.DBNull.Value Then
                opzCentriDiCosto.Checked = False
            Else
                opzCentriDiCosto.Checked = ds.Tables(0).Rows(I).Item("CentriDiCosto")
            End If

            ' The decimal counts for prices, quantities and document totals are written through
            ' Text, like the timeout, so values outside the combo lists still appear.
            cmbNumDecPrezzi.Text = ds.Tables(0).Rows(I).Item("NumDecPrezzo")
            cmbNumDecimaliQta.Text = ds.Tables(0).Rows(I).Item("NumDecQta")
            cmbNumDecTotDoc.Text = ds.Tables(0).Rows(I).Item("NumDecTotaliDoc")
            If ds.Tables(0).Rows(I).Item("GeneraBarcode") Is System.DBNull.Value Then
                ' A null GeneraBarcode shows automatic barcode generation as off.
                opzBarcodeAutom.Checked = False
            Else
                opzBarcodeAutom.Checked = ds.Tables(0).Rows(I).Item("GeneraBarcode")
            End If
        Next
        ' From here on, values come from the helpers rather than from TAB_PARAMETRI, so they are
        ' set once after the loop.
        txtPathArticoliDaOrdinare.Text = _PathFileRegNoteArtDaOrdinare()

        opzAutoSizeRows.Checked = _ReadAutoSizeRows()

        ' Outside Smart mode, _GestLottiSeriali drives both the master checkbox and whether the
        ' four dependent lot and serial controls are enabled.
        If ModuloAttivaLicenza.DisabilitaPerSmart() = False Then
            'GESTIONE LOTTI
            chkAbiitaLottiSeriali.Checked = _GestLottiSeriali()
            If _GestLottiSeriali() = False Then
                'NON SI VUOLE GESTIRE LOTTI E SERIALI
                opzDataProduzLotto.Enabled = False
                opzInsLottoConScadImmediata.Enabled = False
                opzCaricoRapArtConSeriale.Enabled = False
                lnkImpostaBarcodeSeriale.Enabled = False
            Else
                opzDataProduzLotto.Enabled = True
                opzInsLottoConScadImmediata.Enabled = True
                opzCaricoRapArtConSeriale.Enabled = True
                lnkImpostaBarcodeSeriale.Enabled = True
            End If
            ' These checked states are set even when the controls are disabled, so the saved
            ' values still show.
            opzDataProduzLotto.Checked = _DataProdLottoUgualeADataDoc()
            opzCaricoRapArtConSeriale.Checked = _CaricoScaricoRapidoArtSeriale()
        Else
            'DISABILITA TUTTO PER SMART
            chkAbiitaLottiSeriali.Checked = False
            ' In Smart mode, the master checkbox is also disabled. Only its Checked state is
            ' cleared, and the other lot options keep whatever checked state they already had.
            chkAbiitaLottiSeriali.Enabled = False
            opzDataProduzLotto.Enabled = False
            opzInsLottoConScadImmediata.Enabled = False
            opzCaricoRapArtConSeriale.Enabled = False
            lnkImpostaBarcodeSeriale.Enabled = False
        End If

        ' The value must be one of three recognised strings. Any other value matches no case,
        ' leaving the radio buttons and the visibility of the path controls as they were.
        Dim tipologiaCopiaArticoli As String = _tipologiaPathArticoli()

        Select Case tipologiaCopiaArticoli
            Case "NoCopia"
                opzParNoCopiaArt.Checked = True
                btnPathAllegatiArticoli.Visible = False
                txtPathAllegatiImgArticoli.Visible = False
            Case "Locale"
                opzParLocaleArt.Checked = True
                btnPathAllegatiArticoli.Visible = False
                txtPathAllegatiImgArticoli.Visible = True
                ' The Locale path is built from the executable's folder. For example, with the
                ' program in C:\App and strCartellaArchivio = "Arch", it shows
                ' C:\App\Arch\AllegatiArticoli. It is displayed, but the browse button stays
                ' hidden.
                Dim RelativePath As String = My.Application.Info.DirectoryPath & "\" & strCartellaArchivio & "\AllegatiArticoli"
                txtPathAllegatiImgArticoli.Text = RelativePath
            Case "Personalizzato"
                opzParPersonalizzArt.Checked = True
                btnPathAllegatiArticoli.Visible = True
                txtPathAllegatiImgArticoli.Visible = True
                ' Only the custom mode shows the browse button and the stored path, with
                ' surrounding spaces trimmed.
                txtPathAllegatiImgArticoli.Text = Trim(_pathAllegatiArticoli())
        End Select

        ' In Smart mode, only the due-date alert flag is cleared. The two day-count boxes are not
        ' touched.
        If ModuloAttivaLicenza.DisabilitaPerSmart() = True Then
            opzAvvisaScadenze.Checked = False
        Else
            'AREA GESTIONE SCADENZE
            txtNumGGPreavvScad.Text = _NumGGPreavvScad()
            opzAvvisaScadenze.Checked = _AvvisaScadenze()

            'AREA GESTIONE VEICOLI OFFICINA
            txtNumGGPreavvVeicoli.Text = _IndicePredefinito("txtNumGGPreavvVeicoli")
        End If



        ' The WHERE clause matches any of the four codes, each inserted between single quotes as
        ' plain text. The result holds only those contra-accounts that exist in Tab_TipoConto.
        Dim sqlCond As String = "Select * FROM  Tab_TipoConto WHERE " & "CodContropartita = '" & CodContoUbanca & "' OR " & "CodContropartita = '" & CodContoEBanca & "' OR " & "CodContropartita = '" & CodContoUCassa & "' OR " & "CodContropartita = '" & CodContoECassa & "'"
        Dim ds2 As New DataSet
        ds2 = cl._DataSet(sqlCond, "Tab_TipoConto")
        ' When a code has no row in Tab_TipoConto, its three boxes are not written and keep their
        ' previous contents.
        Dim Tot2 As Integer = ds2.Tables(0).Rows.Count - 1
        Dim TxtCod As String
        For I As Integer = 0 To Tot2
            TxtCod = ds2.Tables(0).Rows(I).Item("CodContropartita")
            ' The If chain routes each row to the boxes of the first code it equals. If two
            ' parameters share the same code, only the earlier branch is filled. For example, if
            ' the U and E bank codes are equal, the E bank boxes stay untouched.
            If TxtCod = CodContoUbanca Then
                txtCodContropUBanca.Text = ds2.Tables(0).Rows(I).Item("CodContropartita")
                txtDescrContropUBanca.Text = ds2.Tables(0).Rows(I).Item("Descrizione")
                txtTipologiaUBanca.Text = ds2.Tables(0).Rows(I).Item("Tipologia")
            ElseIf TxtCod = CodContoEBanca Then
                txtCodContropEBanca.Text = ds2.Tables(0).Rows(I).Item("CodContropartita")
                txtDescrContropEBanca.Text = ds2.Tables(0).Rows(I).Item("Descrizione")
                txtTipologiaEBanca.Text = ds2.Tables(0).Rows(I).Item("Tipologia")
            ElseIf TxtCod = CodContoUCassa Then
                txtCodContropUCassa.Text = ds2.Tables(0).Rows(I).Item("CodContropartita")
                txtDescrContropUCassa.Text = ds2.Tables(0).Rows(I).Item("Descrizione")
                txtTipologiaUCassa.Text = ds2.Tables(0).Rows(I).Item("Tipologia")
            ElseIf TxtCod = CodContoECassa Then
                txtCodContropECassa.Text = ds2.Tables(0).Rows(I).Item("CodContropartita")
                txtDescrContropECassa.Text = ds2.Tables(0).Rows(I).Item("Descrizione")
                txtTipologiaECassa.Text = ds2.Tables(0).Rows(I).Item("Tipologia")
            End If
        Next

        'GESTIONE IMPOSTAZIONI VALUTA
        Dim tipoValuta As String = _TipoValuta()

        ' The stored symbol is mapped to the combo caption. Both "CHF" and "Fr" map to Swiss franc
        ' labels, and an unknown symbol leaves the combo empty.
        Select Case tipoValuta
            Case "€"
                cmbValuta.Text = "€ (Euro)"
            Case "$"
                cmbValuta.Text = "$ (Dollaro)"
            Case "£"
                cmbValuta.Text = "£ (Sterlina)"
            Case "¥"
                cmbValuta.Text = "¥ (Yen)"
            Case "CHF"
                cmbValuta.Text = "CHF (Franco Svizzero)"
            Case "Fr"
                cmbValuta.Text = "Fr (Franco Svizzero)"
            Case Else
                cmbValuta.Text = ""
        End Select

        'GESTIONE FILE PDF
        txtPercorsoFilePDF.Text = _PathFilePDF()

        'GESTIONE ARCHIVIAZIONE ALLEGATI DOCUMENTI
        Dim tipologiaCopiaDocumenti As String = _tipologiaPathDocumenti()

        ' Document attachments follow the same three-mode rule as article attachments above, with
        ' AllegatiDoc as the local subfolder.
        Select Case tipologiaCopiaDocumenti
            Case "NoCopia"
                opzParNoCopiaDoc.Checked = True
                btnPathAllegatiDoc.Visible = False
                txtPathAllegatiDoc.Visible = False
            Case "Locale"
                opzParLocaleDoc.Checked = True
                btnPathAllegatiDoc.Visible = False
                txtPathAllegatiDoc.Visible = True
                Dim RelativePath As String = My.Application.Info.DirectoryPath & "\" & strCartellaArchivio & "\AllegatiDoc"
                txtPathAllegatiDoc.Text = RelativePath
            Case "Personalizzato"
                opzParPersonalizzDoc.Checked = True
                btnPathAllegatiDoc.Visible = True
                txtPathAllegatiDoc.Visible = True
                txtPathAllegatiDoc.Text = Trim(_pathAllegatoDocumenti())
        End Select

        'Modalità pagamento
        txtDescrBtn1ModPagVB.Text = _MostraDescrTipoPag1()
        ' Each of the four payment buttons has a description helper and a matching ID helper, both
        ' read separately below.
        txtDescrBtn2ModPagVB.Text = _MostraDescrTipoPag2()
        txtDescrBtn3ModPagVB.Text = _MostraDescrTipoPag3()
        txtDescrBtn4ModPagVB.Text = _MostraDescrTipoPag4()

        txtIDModPag1.Text = _MostraIDTipoPag1()
        txtIDModPag2.Text = _MostraIDTipoPag2()
        txtIDModPag3.Text = _MostraIDTipoPag3()
        txtIDModPag4.Text = _MostraIDTipoPag4()

        'DataGridView Documenti
        dgTestDoc.BackgroundColor = Color.FromArgb(_BackColorDgDettagli("ColSfondoDGDettagli"))
        ' Color.FromArgb with one Integer unpacks a 32-bit ARGB value, so each colour is stored as
        ' a signed integer. For example, -1 gives opaque white.
        dgTestDoc.RowsDefaultCellStyle.BackColor = Color.FromArgb(_BackColorDgDettagli("ColRIgheDgDettagli"))

        'BARCODE
        Call PopolaTipoBarcode()
        ' PopolaTipoBarcode is called just before this line. The default type is the
        ' TabTipiBarcode row whose predefinito equals the text 'True'. The trimmed result is set
        ' as the combo text before SelezionaBarcodePredefinito runs.
        Dim strTipoBarcodePredefinito As String = cl.sqlScalar_str("SELECT Tipo FROM TabTipiBarcode WHERE predefinito = 'True'").ToString
        cmbTipoBarcode.Text = Trim(strTipoBarcodePredefinito)
        Call SelezionaBarcodePredefinito()
        chkInsRapidoBarcodeInDOc.Checked = _InsRapidoBarcodeInDoc()

        'Reset dell'indicatore delle aperture della Scheda
        intNUmApertureSk2 = 1

        ' This checkbox is read after the tab-opening counter has been reset to 1.
        chkLineeDescrInclusione.Checked = _VisStatoCheckBox("chkLineeDescrInclusione", "")


    End Sub

    ''' <summary>
    ''' Takes six default-account IDs from cl and writes five of them to ID boxes. Each ID is then
    ''' resolved to a code and a description through two single-value queries on Tab_TipoConto,
    ''' twelve queries in all, with IDTipoConto compared as quoted text.
    ''' </summary>
    Public Sub ReadTextContiPredef()
        Dim IDAcquisto As Integer = cl.idAcquistoMerce
        Dim IDVendita As Integer = cl.idVenditaMerce
        Dim IDACServizi As Integer = cl.idSpeseAccessorie()
        Dim IDContoCassaPred As Integer = cl.idContoCassaPredefinito()
        Dim IDContoBancaPred As Integer = cl.idContoBancaPredefinito()
        ' The sales-receipt ID has no ID box of its own; it is used only to look up the code and
        ' description shown below.
        Dim IDContoCorrVendPred As Integer = cl.idCorrispettiviVenditaPredef()


        ' The Integer IDs are converted implicitly to text when assigned.
        txtIDContoAcq.Text = IDAcquisto
        txtIDContoVendite.Text = IDVendita
        txtIDContoServizi.Text = IDACServizi

        txtIDContoBanca.Text = IDContoBancaPred
        txtIDContoCassa.Text = IDContoCassaPred

        'DESCRIZIONI PREDEFINITE
        txtCodAcqMerci.Text = cl.sqlScalar_str("SELECT CodConto FROM Tab_TipoConto WHERE IDTipoConto = '" & IDAcquisto & "'")
        txtDescrContropAcqMerce.Text = cl.sqlScalar_str("SELECT Descrizione FROM Tab_TipoConto WHERE IDTipoConto = '" & IDAcquisto & "'")

        txtCodVenditaMerci.Text = cl.sqlScalar_str("SELECT CodConto FROM Tab_TipoConto WHERE IDTipoConto = '" & IDVendita & "'")
        txtDescrContropVMerce.Text = cl.sqlScalar_str("SELECT Descrizione FROM Tab_TipoConto WHERE IDTipoConto = '" & IDVendita & "'")

        txtCodVenditaServizi.Text = cl.sqlScalar_str("SELECT CodConto FROM Tab_TipoConto WHERE IDTipoConto = '" & IDACServizi & "'")
        txtDescrContropServ.Text = cl.sqlScalar_str("SELECT Descrizione FROM Tab_TipoConto WHERE IDTipoConto = '" & IDACServizi & "'")

        txtContoCassa.Text = cl.sqlScalar_str("SELECT CodConto FROM Tab_TipoConto WHERE IDTipoConto = '" & IDContoCassaPred & "'")
        txtDescrContoCassa.Text = cl.sqlScalar_str("SELECT Descrizione FROM Tab_TipoConto WHERE IDTipoConto = '" & IDContoCassaPred & "'")

        txtContoBanca.Text = cl.sqlScalar_str("SELECT CodConto FROM Tab_TipoConto WHERE IDTipoConto = '" & IDContoBancaPred & "'")
        txtDescrContoBanca.Text = cl.sqlScalar_str("SELECT Descrizione FROM Tab_TipoConto WHERE IDTipoConto = '" & IDContoBancaPred & "'")

        txtCodCorrispVendita.Text = cl.sqlScalar_str("SELECT CodConto FROM Tab_TipoConto WHERE IDTipoConto = '" & IDContoCorrVendPred & "'")
        txtDescrCorrispV.Text = cl.sqlScalar_str("SELECT Descrizione FROM Tab_TipoConto WHERE IDTipoConto = '" & IDContoCorrVendPred & "'")
    End Sub

    ''' <summary>
    ''' Fills the third tab by refreshing the enabled price lists, then sets its opening counter to
    ''' 1, matching what DatiScheda2 does for the second tab.
    ''' </summary>
    Public Sub DatiScheda3()
        Call VisualizzaListiniAbilitati()
        intNUmApertureSk3 = 1
    End Sub


End Class
