Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms.ComboBox
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.Drawing
Imports Microsoft.Reporting.WinForms
Imports System.Net.Mail
Imports ClosedXML.Excel

''' <summary>
''' Opens the program's windows for other forms. Each public procedure builds a new form, sets its
''' owner and starting values through that form's own members, and shows it. Windows that edit a
''' document or a registry record are first gated, either by verificaPrivilegi with a fixed
''' privilege number and intIDUtenteConnesso, or by VerificaPrivilegiAperturaDocVendita, which maps
''' a document type to its privilege; a False result ends the procedure without showing anything.
''' Several entry points also refuse to open a second copy of a window through VerificaFormAperto,
''' and the counter-sale paths pick their window by licence edition. ShowDialog callers wait until
''' the window closes, while Show returns at once and leaves the window running beside its owner.
''' </summary>
Module AperturaForm


    ''' <summary>
    ''' Module-wide document type shared by the supplier, return and counter-sale procedures. Each
    ''' of them writes a fixed value (3, 8, 11 or 13) before reading it, so no procedure depends on
    ''' a value left behind by another.
    ''' </summary>
    Dim intTipoDocumento As Integer
    ''' <summary>
    ''' Opens the tax-code calculator modally. Fields are prefilled only when the caller's Name is
    ''' FrmAnagrafiche or Form_Agenti. From any other caller the four text arguments are ignored and
    ''' the dialog opens blank, with its verify controls still visible.
    ''' </summary>
    Public Sub GeneraCodFiscale(ByVal frm As Form, ByVal strNome As String, ByVal strCognome As String, ByVal strDataNascita As String, ByVal strLuogoDiNascita As String)

        Dim calcolaCodFiscale As New frmCodFiscale

        calcolaCodFiscale.Owner = frm

        If frm.Name = "FrmAnagrafiche" Or frm.Name = "FrmAnagrafiche" Or frm.Name = "Form_Agenti" Then
            ' Name and surname are trimmed, but the birthplace and birth-date strings are copied
            ' as received, so any spaces around them stay.
            calcolaCodFiscale.txtNome.Text = Trim(strNome)
            calcolaCodFiscale.txtCognome.Text = Trim(strCognome)
            calcolaCodFiscale.txtCercaXComune.Text = strLuogoDiNascita
            calcolaCodFiscale.txtDataDiNascita.Text = strDataNascita
            ' In prefill mode the verify button and the box for a code to check are hidden, so
            ' only the calculation part of the dialog is offered.
            calcolaCodFiscale.btnVerificaCF.Visible = False
            calcolaCodFiscale.txtCodFIscDaControllare.Visible = False
        End If

        calcolaCodFiscale.ShowDialog()

    End Sub

    ''' <summary>
    ''' Opens receipt entry only once a default VAT rate exists. The first AliquotaPredef read finds
    ''' out whether the rate dialog has to come first.
    ''' </summary>
    Public Sub visCorrispettivi(ByVal frm As Form)

        If cl._sqlScalar_int("SELECT AliquotaPredef FROM TAB_PARAMETRI", Nothing) = 0 Then
            Dim frmAliqIva As New frmImpostaAliqIva
            frmAliqIva.Owner = frm
            frmAliqIva.ShowDialog()
        End If
        ' The rate is read again after the rate dialog closes, so a rate saved there lets the
        ' receipts window open in the same call. If the user leaves the rate at 0, the procedure
        ' ends without opening anything. When the first read was already non-zero, this read only
        ' repeats it and the receipts window opens directly.
        If cl._sqlScalar_int("SELECT AliquotaPredef FROM TAB_PARAMETRI", Nothing) <> 0 Then
            Dim frmMovCorrispettivi As New InsMovCorrisp
            frmMovCorrispettivi.Owner = frm
            frmMovCorrispettivi.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Prevents data loading while TabStatoSincr marks a synchronisation as running elsewhere.
    ''' </summary>
    Public Sub ApriSIncronizzazione(ByVal frm As Form)
        ' The flag and the till identifier come from two separate scalar queries on TabStatoSincr.
        ' IDCassa is only used in the message, so the user can see which till holds the running
        ' synchronisation.
        Dim bitstatoSincr As Boolean = cl.sqlScalar_bit("SELECT SincrInCorso FROM TabStatoSincr")

        Dim IDCassa As String = cl.sqlScalar_str("SELECT IDCassa FROM TabStatoSincr")
        ' While the flag is True the loading window never opens. The message names the settings
        ' button that clears the flag, and the procedure offers no other way past this check.
        If bitstatoSincr = True Then
            MessageBox.Show("Sincronizzazione in corso da altra sede - Cassa: " & IDCassa & vbCrLf _
& vbCrLf & " **** Attendere ****" & vbCrLf _
& "Se lo stato persiste ci potrebbe essere un problema di rete: " & vbCrLf _
& "Per sbloccare la procedura: " & vbCrLf _
& "Andare nelle impostazioni  -> Scheda Impostazioni Generali -> Scheda Parametri Generali " & vbCrLf _
& "Cliccare sul tasto Sblocca Sincronizzazione", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            Dim frmCaricaDati As New FrmCaricamentoDati
            frmCaricaDati.Owner = frm
            frmCaricaDati.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' _OwnerMenu is set before ShowDialog, so the value the caller passes is already in place
    ''' while the credentials dialog runs.
    ''' </summary>
    Public Sub ApriFormCredenziali(ByVal frm As Form, ByVal OwnerMenu As Boolean)
        Dim FrmCred As New frmCredSQL

        FrmCred.Owner = frm
        FrmCred._OwnerMenu = OwnerMenu
        FrmCred.ShowDialog()
    End Sub
    Public Sub visMostraCOlonne(ByVal frm As Form, ByVal strTipoFOrm As String)
        Dim frmSelColonne As New frmVisColSconti
        frmSelColonne.Owner = frm
        frmSelColonne.ShowDialog()
    End Sub
    ''' <summary>
    ''' VisualizzaSconti fills the discount list for the article before the dialog is shown. No
    ''' owner is set, so the dialog is not tied to a calling form.
    ''' </summary>
    Public Sub visElencoSconti(ByVal intIDarticolo As Integer, ByVal strDescrizioneArticolo As String)
        Dim frmSconti As New DlgScontiFornitore
        frmSconti.VisualizzaSconti(intIDarticolo, strDescrizioneArticolo)

        frmSconti.ShowDialog()

    End Sub
    ''' <summary>
    ''' Opens the customer vehicle card modeless and refuses a second copy. The already-open test
    ''' uses the Name of the Form_SchedaVeicoloCliente default instance, and it ends the call with
    ''' an information message.
    ''' </summary>
    Public Sub ApriSkVeicoliCliente(ByVal frm As Form, ByVal intIDCliente As Integer, ByVal intIDVeicolo As Integer)

        If VerificaFormAperto(Form_SchedaVeicoloCliente.Name) Then
            MessageBox.Show("Scheda Veicolo già aperta!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim frmVeicoliCliente As New Form_SchedaVeicoloCliente

        frmVeicoliCliente.Owner = frm
        ' The make and vehicle-type combos are filled before any filtering. The customer filter
        ' then runs on every call, whether or not a vehicle is given.
        frmVeicoliCliente.PopolaCmbMarcaAuto()
        frmVeicoliCliente.PopolaCmbTipoVeicolo()

        frmVeicoliCliente.FiltraSchedaCliente(intIDCliente)
        ' An intIDVeicolo of 0 means no vehicle, and the card shows only the customer. Any other
        ' id also filters that vehicle, its interventions (the three optional filters are passed
        ' as Nothing), the documents for that car, and then selects the vehicle's row.
        If intIDVeicolo <> 0 Then
            frmVeicoliCliente.FiltraVeicoloCliente(intIDVeicolo)
            frmVeicoliCliente.FiltraIntervento(intIDCliente, intIDVeicolo, Nothing, Nothing, Nothing)
            frmVeicoliCliente.FiltraElencoDocPerAuto(intIDCliente, intIDVeicolo)
            frmVeicoliCliente.selezionatiSuRigaVeicolo(intIDVeicolo)
        End If

        frmVeicoliCliente.Show()

    End Sub
    ''' <summary>
    ''' Starts a blank intervention sheet with the fixed document type 16. Type 16 is not one of the
    ''' cases in VerificaPrivilegiAperturaDocVendita, so the check here always returns True.
    ''' </summary>
    Public Sub _NuovaskIntervento(ByVal frm As Form)

        Dim intIDTipoDoc As Integer = 16
        If VerificaPrivilegiAperturaDocVendita(intIDTipoDoc) Then
            Dim frmDoc As New FormSkIntervento
            frmDoc.Owner = frm
            ' The type is selected before NuovoDocumento, so the new document is created as type
            ' 16.
            frmDoc.SelezionaTipoDoc(intIDTipoDoc)
            frmDoc.NuovoDocumento()
            frmDoc.Show()
        End If
    End Sub
    ''' <summary>
    ''' Builds the same new sheet as _NuovaskIntervento, then fills it for a given customer and
    ''' vehicle before showing it.
    ''' </summary>
    Public Sub NuovoSkInterventoXCliente(ByVal frm As Form, ByVal intIDCliente As Integer, ByVal intIDveicolo As Integer)
        Dim intIDTipoDoc As Integer = 16
        If VerificaPrivilegiAperturaDocVendita(intIDTipoDoc) Then
            Dim frmDoc As New FormSkIntervento
            frmDoc.Owner = frm
            frmDoc.SelezionaTipoDoc(intIDTipoDoc)
            frmDoc.NuovoDocumento()
            ' intElementoSel is a variable outside this module. It is set to the customer id and
            ' then read by FiltraDatiCliente, and it still holds that id after this call returns.
            intElementoSel = intIDCliente
            frmDoc.txtIDAnagrafica.Text = intIDCliente
            frmDoc.FiltraDatiCliente(intElementoSel)
            frmDoc.PopolaVeicoloAssociato(intIDveicolo)
            ' Default payments are added only after the customer and the vehicle are loaded, as
            ' the last step before the sheet is shown.
            frmDoc.InserisciPagamentiPredefinitiAutom()
            frmDoc.Show()
        End If

    End Sub

    ''' <summary>
    ''' Opens an existing sheet. Privileges follow the intIDTipoDoc passed in, unlike the new-sheet
    ''' paths that fix type 16. Registra is set False and the fields are cleared before
    ''' VIsualizzaDocumento loads intIDDoc.
    ''' </summary>
    Public Sub ApriSkIntervento(ByVal frm As Form, ByVal intIDDoc As Integer, ByVal intIDTipoDoc As Integer)
        If VerificaPrivilegiAperturaDocVendita(intIDTipoDoc) Then
            Dim frmDoc As New FormSkIntervento
            frmDoc.Owner = frm
            frmDoc.Registra = False
            frmDoc.SelezionaTipoDoc(intIDTipoDoc)
            frmDoc.PulisciCampi()
            frmDoc.VIsualizzaDocumento(intIDDoc)
            frmDoc.Show()

        End If
    End Sub
    ''' <summary>
    ''' Modal licence-activation window with no owner.
    ''' </summary>
    Public Sub visFormAttivLicenza()
        Dim frmAttiv As New Form_AttivaLicenza
        frmAttiv.ShowDialog()
    End Sub
    ''' <summary>
    ''' Serial and lot entry for production. The quantity box is disabled because qta comes from the
    ''' caller and is handed to InizializzaFormPerSeriale.
    ''' </summary>
    Public Sub visInserisciSerialiLottiInProduzione(ByVal frm As Form, ByVal intIDart As Integer, ByVal intIDTipologiaArt As Integer, ByVal qta As Single)
        Dim frmSeriali As New Form_InsSerialiLotti_InProduzione
        frmSeriali.Owner = frm
        'è una riga di inserimeto del seriale per produzione
        frmSeriali.txtQta.Enabled = False
        frmSeriali.InizializzaFormPerSeriale(intIDart, intIDTipologiaArt, qta)
        frmSeriali.ShowDialog()
    End Sub
    ''' <summary>
    ''' Opens Form_CaricaSerialiLotti so the user can pick an existing serial or lot. The lot and
    ''' serial field, both date boxes, both date pickers and the quantity are disabled, and the
    ''' warehouse picker is hidden. Their values can only come from the arguments given to
    ''' InizializzaFormPerSeriale.
    ''' </summary>
    Public Sub visCaricaSerialiLottoPerArticoli(ByVal frm As Form, ByVal intIDart As Integer, ByVal intIDTipologiaArt As Integer, ByVal intIDTipoDoc As Integer, ByVal intIDMag As Integer, ByVal qta As Single, ByVal idmovimento As Integer, ByVal idassemblato As Integer, ByVal bitVisTuttiIMovim As Boolean, ByVal strLottoSeriale As String, ByVal strDataScadenza As String, ByVal strDataProdLotto As String)
        Dim frmSeriali As New Form_CaricaSerialiLotti
        frmSeriali.Owner = frm
        'è una riga di inserimeto del seriale per produzione
        frmSeriali.btnAggiungiAlDoc.Text = "         Seleziona"
        frmSeriali.txtLottoSeriale.Enabled = False
        frmSeriali.txtDataProdLotto.Enabled = False
        frmSeriali.txtDataScadenza.Enabled = False
        frmSeriali.dteDataScad.Enabled = False
        frmSeriali.dteDataProd.Enabled = False
        frmSeriali.txtQta.Enabled = False
        frmSeriali.lblmagazzino.Visible = False
        frmSeriali.cmbMagazzino.Visible = False
        ' Every argument, including the movement and assembly ids and the show-all-movements flag,
        ' goes to InizializzaFormPerSeriale in one call, after the controls have been locked.
        frmSeriali.InizializzaFormPerSeriale(intIDart, intIDTipologiaArt, intIDTipoDoc, intIDMag, qta, idmovimento, idassemblato, bitVisTuttiIMovim, strLottoSeriale, strDataScadenza, strDataProdLotto)
        frmSeriali.ShowDialog()
    End Sub
    ''' <summary>
    ''' Modeless export window for payment journal data. frm is used both as Owner and as the first
    ''' argument of Inizializza. _bitEsportaPerSelezione is assigned only after Inizializza has run.
    ''' </summary>
    Public Sub ApriEsportaPrimaNotaPagamenti(ByVal frm As Form, ByVal DSDatiDaEsportare As DataSet, ByVal intNumrecord As Integer, ByVal strCondizAND As String, ByVal bitEsportaPerSelezione As Boolean)
        Dim frmEsportSort As New FrmEspPrimaNotaPagamenti
        frmEsportSort.Owner = frm
        frmEsportSort.Inizializza(frm, DSDatiDaEsportare, intNumrecord, strCondizAND)
        frmEsportSort._bitEsportaPerSelezione = bitEsportaPerSelezione
        frmEsportSort.Show()
    End Sub
    ''' <summary>
    ''' Same pattern for articles: the caller's dataset, record count and filter text go to
    ''' Inizializza, and the window opens modeless.
    ''' </summary>
    Public Sub ApriEsportaArticoli(ByVal frm As Form, ByVal DSDatiDaEsportare As DataSet, ByVal intNumrecord As Integer, ByVal strcondiz As String)
        Dim frmEsportArt As New FrmEsportaArticoli
        frmEsportArt.Owner = frm
        frmEsportArt.Inizializza(frm, DSDatiDaEsportare, intNumrecord, strcondiz)
        frmEsportArt.Show()
    End Sub
    ''' <summary>
    ''' Print-choice window for a counter-sale invoice, opened modeless with the document number and
    ''' id handed to Inizializza.
    ''' </summary>
    Public Sub ApriSceltaStampaFattDaVB(ByVal frm As Form, ByVal strNumDoc As String, ByVal intIDDoc As Integer)
        Dim frmScelta As New FrmSceltaStampaFattDaVB

        frmScelta.Owner = frm
        frmScelta.Inizializza(frm, strNumDoc, intIDDoc)

        frmScelta.Show()


    End Sub
    ''' <summary>
    ''' Modal printer choice. It receives the document type, the collection of selected documents,
    ''' the lot-date flag as an integer, and the document type code.
    ''' </summary>
    Public Sub ApriSceltaStampante(ByVal frm As Form, ByVal intIDTipoDOc As Integer, ByVal collectionDoc As Collection, ByVal intDataProdLottoUgualeDataDoc As Integer, ByVal strCodTipoDoc As String)
        Dim frmSelStampt As New SelStampante

        frmSelStampt.Owner = frm
        frmSelStampt.Inizializzaoform(intIDTipoDOc, collectionDoc, intDataProdLottoUgualeDataDoc, strCodTipoDoc)


        frmSelStampt.ShowDialog()


    End Sub


    ''' <summary>
    ''' Modal article info with no owner; the data is loaded for intIDarticolo before the window is
    ''' shown.
    ''' </summary>
    Public Sub visInfoDettArticolo(ByVal intIDarticolo As Integer)
        Dim frm As New FormInfoArticolo
        frm.VisualizzaDati(intIDarticolo)
        frm.ShowDialog()

    End Sub
    ''' <summary>
    ''' The caller's form name is handed to InizializzaForm along with the article, its type and the
    ''' document type.
    ''' </summary>
    Public Sub visElencoSerialiLotto(ByVal frm As Form, ByVal intIDart As Integer, ByVal intIDTipologiaArt As Integer, ByVal intIDTipoDoc As Integer, ByVal strDescrArt As String)
        Dim LottoSeriale As New Form_ElencoLottiSeriali
        LottoSeriale.Owner = frm
        LottoSeriale.InizializzaForm(intIDart, intIDTipologiaArt, intIDTipoDoc, strDescrArt, frm.Name)

        LottoSeriale.ShowDialog()

    End Sub
    ''' <summary>
    ''' Opens lot and serial loading for a document. The calling form is passed both as Owner and as
    ''' the last InizializzaForm argument.
    ''' </summary>
    Public Sub visCaricaSerialiLotto(ByVal frm As Form, ByVal intIDart As Integer, ByVal intIDTipologiaArt As Integer, ByVal intIDTipoDoc As Integer, ByVal intIDMag As Integer, ByVal qta As Single)
        Dim CaricoLottoSeriale As New Form_CaricaSerialiLotti
        CaricoLottoSeriale.Owner = frm
        CaricoLottoSeriale.InizializzaForm(intIDart, intIDTipologiaArt, intIDTipoDoc, intIDMag, qta, frm)
        CaricoLottoSeriale.ShowDialog()

    End Sub
    ''' <summary>
    ''' Same as visCaricaSerialiLotto, plus IdentificaRigaDatagrid with the caller's row number.
    ''' This runs after InizializzaForm and before the dialog opens.
    ''' </summary>
    Public Sub visCaricaSerialiLottoSuRiga(ByVal frm As Form, ByVal intIDart As Integer, ByVal intIDTipologiaArt As Integer, ByVal intIDTipoDoc As Integer, ByVal intIDMag As Integer, ByVal qta As Single, ByVal numRiga As Integer)
        Dim CaricoLottoSeriale As New Form_CaricaSerialiLotti
        CaricoLottoSeriale.Owner = frm
        CaricoLottoSeriale.InizializzaForm(intIDart, intIDTipologiaArt, intIDTipoDoc, intIDMag, qta, frm)
        CaricoLottoSeriale.IdentificaRigaDatagrid(numRiga)

        CaricoLottoSeriale.ShowDialog()

    End Sub
    ''' <summary>
    ''' Lot-date entry. Only the exact value "DataProduzione" changes the label to the
    ''' production-date caption; any other tipodiData keeps the label the form was designed with.
    ''' </summary>
    Public Sub visInsDataScadLotto(ByVal frm As Form, ByVal intIDart As Integer, ByVal intIDTipologiaArt As Integer, ByVal intIDTipoDoc As Integer, ByVal intIDMag As Integer, ByVal strLottoSeriale As String, ByVal numriga As Integer, ByVal tipodiData As String)

        Dim InsScadLotto As New InsDataScadLotto
        InsScadLotto.Owner = frm
        If tipodiData = "DataProduzione" Then
            InsScadLotto.lblTipoData.Text = "Data Prod. Lotto"
        End If
        InsScadLotto.InizializzaForm(intIDart, intIDTipologiaArt, intIDTipoDoc, intIDMag, strLottoSeriale, numriga)

        InsScadLotto.ShowDialog()

    End Sub


    ''' <summary>
    ''' No owner is set. The customer id is shown in lblIDCliente through VB's implicit
    ''' Integer-to-String conversion, then VisualizzaDati loads that customer's destinations.
    ''' </summary>
    Public Sub ApriDestinazioneMerce(ByVal intIDCliente As Integer)
        Dim frmDestinaMerce As New Form_DestinazioneMerce

        frmDestinaMerce.lblIDCliente.Text = intIDCliente
        frmDestinaMerce.VisualizzaDati(intIDCliente)

        frmDestinaMerce.ShowDialog()

    End Sub
    ''' <summary>
    ''' The price-list id and the row number are written into text boxes first. FiltraListino then
    ''' receives the full set of pricing inputs: manual mode, base price, auto-update flag, article,
    ''' VAT code, markup percentage, fixed markup, base-price selection and discount.
    ''' </summary>
    Public Sub ApriFormImpostaListino(frm As Form, ByVal intIDListino As Integer, ByVal bitMOdalitaManuale As Boolean, ByVal intIDPrzBase As Integer, ByVal bitAggAutomPrzBase As Boolean, ByVal numRiga As Integer, ByVal intIDArt As Integer, ByVal intIDCodIva As Integer, ByVal percRic As Decimal, ByVal ricImportoFisso As Decimal, ByVal bitPrzBaseSelezionato As Boolean, ByVal valSconto As Single)
        Dim frmImpListino As New FrmGeneraPrzListino

        frmImpListino.Owner = frm
        frmImpListino.txtIDListino.Text = intIDListino
        frmImpListino.txtNumRiga.Text = numRiga
        frmImpListino.FiltraListino(intIDListino, bitMOdalitaManuale, intIDPrzBase, bitAggAutomPrzBase, intIDArt, intIDCodIva, percRic, ricImportoFisso, bitPrzBaseSelezionato, valSconto)
        frmImpListino.ShowDialog()
    End Sub
    Public Sub FiltraElencoComuni(ByVal frm As Form, ByVal strCOmune As String)
        Dim frmElencoComuni As New Elenco_ComuniRegistrati

        frmElencoComuni.Owner = frm
        frmElencoComuni.Text = My.Application.Info.Title & " - Elenco Comuni Registrati"
        ' A preset town is handed to the list only when Len2 of the string evaluates as true;
        ' otherwise the list opens with no preset.
        If Len2(strCOmune) Then
            frmElencoComuni.strCOmune = strCOmune
        End If
        frmElencoComuni.ShowDialog()
        frmElencoComuni.txtCercaComune.Focus()
    End Sub
    ''' <summary>
    ''' Same town list without a preset search.
    ''' </summary>
    Public Sub visElencoComuni(ByVal frm As Form)
        Dim frmElencoComuni As New Elenco_ComuniRegistrati

        frmElencoComuni.Owner = frm
        frmElencoComuni.Text = My.Application.Info.Title & " - Elenco Comuni Registrati"
        frmElencoComuni.ShowDialog()
    End Sub
    ''' <summary>
    ''' The supplier id is set as a field before ShowDialog, so it is already available when the
    ''' dialog runs.
    ''' </summary>
    Public Sub visInfoFornitori(ByVal frm As Form, ByVal intIDFornitore As Integer)
        Dim frmInfoFornitore As New InfoFornitore

        frmInfoFornitore.Owner = frm
        frmInfoFornitore.intIDFornitore = intIDFornitore
        frmInfoFornitore.Text = My.Application.Info.Title & " - Info Fornitore"
        frmInfoFornitore.ShowDialog()
    End Sub
    Public Sub visAspettoBeni()
        Dim frmAspettoBeni As New DlgAspettoBeni


        frmAspettoBeni.Text = My.Application.Info.Title & " - Aspetto dei Colli"
        frmAspettoBeni.ShowDialog()
    End Sub
    Public Sub visCategoria()
        Dim dlgCategorieArticoli As New DlgCategoriaArticoli

        dlgCategorieArticoli.Text = My.Application.Info.Title & " - Categoria Articoli"
        dlgCategorieArticoli.ShowDialog()
    End Sub
    Public Sub visCausale()
        Dim dlgCausaleTrasporto As New DlgCausaleTrasporto
        dlgCausaleTrasporto.Text = My.Application.Info.Title & " - Causale Trasporto"
        dlgCausaleTrasporto.ShowDialog()
    End Sub
    Public Sub visTipoDestinazione()
        Dim frmTipoDestinazione As New Form_TipoDestinazione
        frmTipoDestinazione.Text = My.Application.Info.Title & " - Tipo Destinazione"
        frmTipoDestinazione.ShowDialog()
    End Sub
    Public Sub visSpedizioneAMezzo()
        Dim dlgSpedizAMezzo As New DlgSpedizioneAMezzo
        dlgSpedizAMezzo.Text = My.Application.Info.Title & " - Spedizione a Mezzo"
        dlgSpedizAMezzo.ShowDialog()
    End Sub
    Public Sub visUM()
        Dim dlgUM As New DlgUnitàMisura
        dlgUM.Text = My.Application.Info.Title & " - Unità di Misura"
        dlgUM.ShowDialog()
    End Sub
    Public Sub visPorto()
        Dim dlgPorto As New DlgPorto
        dlgPorto.Text = My.Application.Info.Title & " - Porto"
        dlgPorto.ShowDialog()
    End Sub
    Public Sub visStati()
        Dim dlgStati As New DlgCodiciStati
        dlgStati.Text = My.Application.Info.Title & " - Elenco Stati-Codici ISO"
        dlgStati.ShowDialog()
    End Sub
    Public Sub visNumSec()
        Dim dlgNumSec As New dlsNumFatture
        dlgNumSec.Text = My.Application.Info.Title & " - Numerazione Secondaria"
        dlgNumSec.ShowDialog()
    End Sub
    ''' <summary>
    ''' When opened this way the insert button is hidden, so the dialog cannot insert a note into a
    ''' document from here.
    ''' </summary>
    Public Sub visNotePiePagina()
        Dim dlgNotePiePag As New DlgNotePieDiPagina
        dlgNotePiePag.Text = My.Application.Info.Title & " - Voci Note piè di pagina"
        dlgNotePiePag.btnInserisci.Visible = False
        dlgNotePiePag.ShowDialog()
    End Sub
    ''' <summary>
    ''' Same treatment for the additional-notes dialog: its insert button is hidden.
    ''' </summary>
    Public Sub visNoteDoc()
        Dim dlgNoteAgg As New DlgNoteDocumenti
        dlgNoteAgg.Text = My.Application.Info.Title & " - Voci Note Aggiuntive"
        dlgNoteAgg.btnInserisci.Visible = False
        dlgNoteAgg.ShowDialog()
    End Sub
    ''' <summary>
    ''' Modal article list. Only when the caller is FrmAnagrafiche is the confirm button's caption
    ''' changed to "Conferma".
    ''' </summary>
    Public Sub visElencoArticoli(ByVal frm As Form)

        Dim frmElencoArticoli As New Elenco_Articoli

        frmElencoArticoli.Owner = frm

        frmElencoArticoli.Text = My.Application.Info.Title & " - Elenco Articoli"
        frmElencoArticoli.txtDescrizione.Focus()
        If frm.Name = "FrmAnagrafiche" Then
            frmElencoArticoli.btnConferma.Text = "Conferma"
        End If

        frmElencoArticoli.ShowDialog()

    End Sub

    ''' <summary>
    ''' The intTipoDocumento parameter hides the module field of the same name inside this
    ''' procedure, so the module field is neither read nor changed here.
    ''' </summary>
    Public Sub visElencoArticoli_Small(ByVal frm As Form, ByVal intTipoDocumento As Integer, ByVal strCodArt As String, ByVal strDescrizione As String, ByVal intIDcateg As Integer)

        Dim frmElencoArticoli As New SelArticoliSmall
        frmElencoArticoli.Owner = frm

        frmElencoArticoli.DocAttivo(intTipoDocumento, strCodArt, strDescrizione, intIDcateg)

        frmElencoArticoli.Text = My.Application.Info.Title & " - Elenco Articoli"

        frmElencoArticoli.ShowDialog()

    End Sub
    Public Sub visElencoArticoliPerProduzione(ByVal frm As Form, ByVal inIDArtContenitore As Integer)

        Dim frmSelElemArtProd As New selElemArtProd
        frmSelElemArtProd.Owner = frm
        frmSelElemArtProd.Inizializza(frm, inIDArtContenitore)

        frmSelElemArtProd.Text = My.Application.Info.Title & " - Elenco Articoli per Produzione"

        frmSelElemArtProd.ShowDialog()

    End Sub
    ''' <summary>
    ''' Article picker for a document. The document type, the VAT-included price flag and the price
    ''' list go to DocAttivo before the focus is chosen.
    ''' </summary>
    Public Sub visArtInSelArt(ByVal frm As Form, ByVal intTipoDocumento As Integer, ByVal bitPrezziIvato As Boolean, ByVal intIDlistino As Integer, ByVal strCodArt As String, ByVal strDescrizione As String)
        Dim frmElencoArticoli As New selezionaArt

        frmElencoArticoli.Owner = frm
        frmElencoArticoli.DocAttivo(intTipoDocumento, bitPrezziIvato, intIDlistino, strCodArt, strDescrizione)
        frmElencoArticoli.Text = My.Application.Info.Title & " - Elenco Articoli"
        'posiziona il focus nel riquadro codice se non è nullo

        If strCodArt <> Nothing Then
            frmElencoArticoli.txtCodArticolo.Focus()
        ElseIf strDescrizione <> Nothing Then
            'posiziona il focus nel riquadro descrizione se non è nullo
            frmElencoArticoli.txtDescrizione.Focus()
        End If

        frmElencoArticoli.ShowDialog()
    End Sub
    Public Sub OpenInfo()

    End Sub
    Public Sub closeAvvio()
        For Each frm As Form In Application.OpenForms
            If TypeOf frm Is Avvio Then
                frm.Close()
                Exit For
            End If
        Next
    End Sub
    Public Sub visLogin(ByVal frm As Form)
        Dim login As New LoginUtente

        login.Owner = frm

        login.ShowDialog()
    End Sub
    ''' <summary>
    ''' The SQL connection string is passed to the administrator login through strConnSql before the
    ''' dialog opens.
    ''' </summary>
    Public Sub visLoginAmministratore(ByVal frm As Form, ByVal strConnSql As String)
        Dim login As New LoginAmministratore

        login.Owner = frm
        login.strConnSql = strConnSql
        login.ShowDialog()
    End Sub

    Public Sub visNuovaNota()
        Dim frm As New NuovaNota
        frm.Text = My.Application.Info.Title & " - Inserimento Nuovo Promemoria"

        frm.ShowDialog()
    End Sub
    ''' <summary>
    ''' The window title ends with the current year, taken from DataNow.Year and shown as a whole
    ''' number.
    ''' </summary>
    Public Sub VISServiziOfferti()
        Dim frm As New DlgElencoServizi

        frm.Text = My.Application.Info.Title & " - Servizi / Interventi - Anno:" & DataNow.Year
        frm.ShowDialog()
    End Sub
    ''' <summary>
    ''' VAT deadline dialog for one quarter. The description goes into lblTrimestre, and the quarter
    ''' number is shown as text in lblID.
    ''' </summary>
    Public Sub VisImpostaScadTrim(ByVal intTrim As Integer, ByVal strDescrTrim As String)

        Dim frm As New DlgImpostaScadenzeIVA

        frm.lblTrimestre.Text = strDescrTrim
        frm.lblID.Text = Convert.ToString(intTrim)
        frm.ShowDialog()

    End Sub
    Public Sub VisInserimentoManualeArticoli()
        Dim frm As New InsArticoliManuale

        frm.Text = My.Application.Info.Title & " - Articoli Inserimento Manuale - Anno:" & DataNow.Year
        frm.ShowDialog()
    End Sub
    ''' <summary>
    ''' Barcode window for a single article. InizializzaParametriStampa runs before
    ''' InizializzaBarcode, so the print settings are in place when the article data is loaded.
    ''' </summary>
    Public Sub visCreaBarcodeArticoli(ByVal frm As Form, intIDArt As Integer, ByVal strDescrizione As String, ByVal strBarcodeSelezionato As String)
        Dim frmBarC As New frmBarcode

        frmBarC.Owner = frm
        frmBarC.Text = My.Application.Info.Title & " - Crea e Stampa Barcode "
        frmBarC.InizializzaParametriStampa()
        frmBarC.InizializzaBarcode(frm, intIDArt, strDescrizione, strBarcodeSelezionato)

        frmBarC.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same barcode window, but the labels come from the document rows in ds and dt instead of from
    ''' one article. The print-parameter step still runs first.
    ''' </summary>
    Public Sub visCreaEtichetteDaCaricoMag(ByVal frm As Form, ds As Data.DataSet, dt As DataTable)

        Dim frmEtichette As New frmBarcode
        frmEtichette.Owner = frm
        frmEtichette.Text = My.Application.Info.Title & " - Crea e Stampa Barcode "
        'serve solo a popolare le variabili
        frmEtichette.InizializzaParametriStampa()
        frmEtichette.InizializzaBarcodeDaArticoliInDettDocumento(ds, dt)
        frmEtichette.ShowDialog()

    End Sub
    ''' <summary>
    ''' Transfer-entry dialog. Combos are filled first. registra True starts a new movement for the
    ''' caller; False loads movement intIDPrimaNotaC. For example, registra False with id 42 gives a
    ''' "Dettaglio" title and shows record 42.
    ''' </summary>
    Public Sub visGiroconto(ByVal frm As Form, ByVal intIDPrimaNotaC As Integer, ByVal registra As Boolean)

        Dim MovimContabile As New Giroconto

        MovimContabile.Owner = frm

        MovimContabile.popolaComboBox()

        Dim strTitolo As String

        If registra = True Then
            strTitolo = "- Nuovo Giroconto -"
            MovimContabile.NuovoMovimento(frm)
        Else
            strTitolo = "- Dettaglio Giroconto -"
            MovimContabile.VisualizzaMovimentocontabile(intIDPrimaNotaC)
        End If

        ' The title joins the application title, the mode text and the current year. The mode text
        ' starts with a dash and has no space before it.
        MovimContabile.Text = My.Application.Info.Title & strTitolo & " Anno:" & DataNow.Year
        MovimContabile.ShowDialog()

    End Sub
    ''' <summary>
    ''' Same flow as visGiroconto for general journal entries, except that the view path also passes
    ''' the caller to VisualizzaMovimentocontabile.
    ''' </summary>
    Public Sub visMovimContabile(ByVal frm As Form, ByVal intIDPrimaNotaC As Integer, ByVal registra As Boolean)

        Dim MovimContabile As New NuovoMovimentoContabile

        MovimContabile.Owner = frm

        MovimContabile.popolaComboBox()

        Dim strTitolo As String

        If registra = True Then
            strTitolo = "- Nuova scrittura contabile -"
            MovimContabile.NuovoMovimento(frm)
        Else
            strTitolo = "- Dettaglio scrittura contabile -"
            MovimContabile.VisualizzaMovimentocontabile(intIDPrimaNotaC, frm)
        End If

        MovimContabile.Text = My.Application.Info.Title & strTitolo & " Anno:" & DataNow.Year
        MovimContabile.ShowDialog()

    End Sub

    ''' <summary>
    ''' Services list for a document. The combo is filled for the account type before Visualizza
    ''' receives the document type, document id, caller name, document date and tariff code.
    ''' </summary>
    Public Sub visElencoServizi(ByVal frm As Form, ByVal intIDDocAttivo As Integer, ByVal intIDTipoDoc As Integer, ByVal strTipoLogiaconto As String, ByVal strNomeForm As String, ByVal DataDoc As Date, ByVal CodTariffa As String)
        Dim frmServizi As New DlgElencoServizi

        frmServizi.Owner = frm

        frmServizi.Text = My.Application.Info.Title & " - Interventi / Servizi Offerti "
        frmServizi.PopolaComboBox(strTipoLogiaconto)

        frmServizi.Visualizza(intIDTipoDoc, intIDDocAttivo, strNomeForm, DataDoc, CodTariffa)

        frmServizi.ShowDialog()
    End Sub

    ''' <summary>
    ''' Free article entry for an existing document, identified by document id, document type,
    ''' customer and document-year id.
    ''' </summary>
    Public Sub InsLiberoArticoli(ByVal frm As Form, ByVal intIDDocAttico As Integer, ByVal intIDTipoDoc As Integer, ByVal strTipoLogiaConto As String, ByVal intIDCliente As Integer, ByVal intIDAnnoDOc As Integer)
        Dim fmrLibero As New InsArticoliManuale

        fmrLibero.Owner = frm

        fmrLibero.Text = My.Application.Info.Title & " - Inserimento Libero "

        fmrLibero.Visualizza(intIDDocAttico, intIDTipoDoc, intIDCliente, intIDAnnoDOc)

        fmrLibero.ShowDialog()
    End Sub
    ''' <summary>
    ''' The warehouse combo is filled before SelectedValue is set, so intIDMag has items to match.
    ''' The article id is stored on the dialog and then used with the warehouse to filter locations.
    ''' </summary>
    Public Sub visUbicazione(ByVal frm As Form, ByVal intIDMag As Integer, ByVal intIDArt As Integer)
        Dim frmUbicMagazzino As New DlgUbicazione
        frmUbicMagazzino.Owner = frm
        frmUbicMagazzino.PopolaCmbMagazzino()

        frmUbicMagazzino.cmbMagazzino.SelectedValue = intIDMag
        frmUbicMagazzino.intIDart = intIDArt
        frmUbicMagazzino.FiltraUbicazione(intIDArt, intIDMag)
        frmUbicMagazzino.Text = My.Application.Info.Title & " - Ubicazione In Magazzino"
        frmUbicMagazzino.ShowDialog()
    End Sub
    ''' <summary>
    ''' Customer export. The dataset, the selected customers, the filtered-only flag and the contact
    ''' type all go to DatiEsportazione before the dialog opens.
    ''' </summary>
    Public Sub visEsportaClienti(ByVal frm As Form, ByVal selDati As DataSet, ByVal clientiSel As Collection, ByVal EsportaFiltrati As Boolean, ByVal strTipoContatto As String)
        Dim frmEsportaCF As New FrmEsportaClienti
        frmEsportaCF.Owner = frm

        frmEsportaCF.Text = My.Application.Info.Title & " - Esporta Clienti"
        frmEsportaCF.DatiEsportazione(selDati, clientiSel, EsportaFiltrati, strTipoContatto)
        frmEsportaCF.ShowDialog()

    End Sub
    ''' <summary>
    ''' User and employee list. The caller and the active document type are passed to Visualizza.
    ''' </summary>
    Public Sub visSelUtente(ByVal frm As Form, ByVal intIDTipoDocAttivo As Integer)
        Dim frmUtentSel As New SelezionaUtenti
        frmUtentSel.Owner = frm
        frmUtentSel.Text = My.Application.Info.Title & " - Elenco Utenti/Dipendenti"
        frmUtentSel.Visualizza(frm, intIDTipoDocAttivo)
        frmUtentSel.ShowDialog()

    End Sub
    ''' <summary>
    ''' Name list opened modeless and without any privilege check, unlike visElencoNominativiPerDoc.
    ''' </summary>
    Public Sub visElencoNominativi(ByVal frm As Form, ByVal intIDTipoDocAttivo As Integer, ByVal intTipoContatto As Integer)
        Dim fmrRicercaNomin As New Form_ElencoAnagrafica
        fmrRicercaNomin.Owner = frm

        fmrRicercaNomin.Text = My.Application.Info.Title & " - Elenco Nominativi"
        fmrRicercaNomin.Visualizza(frm, intIDTipoDocAttivo, intTipoContatto)
        fmrRicercaNomin.Show()
    End Sub
    Public Sub visElencoNominativiPerDoc(ByVal frm As Form, ByVal intIDTipoDocAttivo As Integer, ByVal intTipoContatto As Integer)
        Dim fmrElenco As New Form_RicercaNominativi
        ' Both case groups pass the document type itself to verificaPrivilegi as the privilege
        ' number, not the mapping used by VerificaPrivilegiAperturaDocVendita. For example, type 5
        ' checks privilege 5. Types in neither list, such as 3, open with no check.
        Select Case intIDTipoDocAttivo
            Case 1, 2, 5, 6, 7, 8, 9, 12, 16, 17
                If verificaPrivilegi(intIDTipoDocAttivo, intIDUtenteConnesso) = False Then
                    Exit Sub
                End If
            Case 4, 10, 11, 13, 14
                If verificaPrivilegi(intIDTipoDocAttivo, intIDUtenteConnesso) = False Then
                    Exit Sub
                End If
        End Select

        fmrElenco.Owner = frm
        fmrElenco.Text = My.Application.Info.Title & " - Elenco Nominativi"
        fmrElenco.Visualizza(frm, intIDTipoDocAttivo, intTipoContatto)
        fmrElenco.ShowDialog()
    End Sub
    ''' <summary>
    ''' The same search window as visElencoNominativiPerDoc, but with no privilege test at all, used
    ''' when choosing documents to include.
    ''' </summary>
    Public Sub visElencoNominativiInElencoDocDaIncludere(ByVal frm As Form, ByVal intIDTipoDocAttivo As Integer, ByVal intTipoContatto As Integer)
        Dim fmrElenco As New Form_RicercaNominativi
        fmrElenco.Owner = frm
        fmrElenco.Text = My.Application.Info.Title & " - Elenco Nominativi"
        fmrElenco.Visualizza(frm, intIDTipoDocAttivo, intTipoContatto)
        fmrElenco.ShowDialog()

    End Sub
    ''' <summary>
    ''' Opens the article registry on one article. Privilege 3 is checked after the form has been
    ''' built but before anything is set on it.
    ''' </summary>
    Public Sub ApriArticoloInAnagarafica(ByVal frm As Form, ByVal intIDArt As Integer)

        Dim frmArticolo As New Form_Articoli
        If verificaPrivilegi(3, intIDUtenteConnesso) = False Then
            Exit Sub
        End If
        frmArticolo.Text = "Anagrafica Articoli - " & My.Application.Info.Title
        frmArticolo.Owner = frm
        'imposta il flitro a zero
        frmArticolo.AttivaFiltroInCmb = 0
        ' PopolaComboBox runs while AttivaFiltroInCmb is 0. The flag becomes 1 only afterwards,
        ' just before FIltraArticolo, so each step runs under its own flag value and moving either
        ' line changes what it sees.
        frmArticolo.PopolaComboBox()

        'disattiva il filtro in row enter dell'elencoart
        frmArticolo.AttivaFiltroInCmb = 1
        frmArticolo.FIltraArticolo(intIDArt)
        frmArticolo.ShowDialog()

    End Sub
    ''' <summary>
    ''' Creates a new article from within a document. After clearing and NuovoArticolo, the caller's
    ''' document type, the code typed in the document and bitInserimentoDaDoc are set, so the new
    ''' record starts with that code.
    ''' </summary>
    Public Sub RegistraEInserisciArticoloInDocumento(ByVal frm As Form, ByVal intTipoDocumento As Integer, ByVal strCodArt As String)

        Dim frmArticolo As New Form_Articoli
        If verificaPrivilegi(3, intIDUtenteConnesso) = False Then
            Exit Sub
        End If
        frmArticolo.Text = "Anagrafica Articoli - " & My.Application.Info.Title
        frmArticolo.Owner = frm
        'imposta il flitro a zero
        frmArticolo.AttivaFiltroInCmb = 0
        frmArticolo.PopolaComboBox()
        frmArticolo.PulisciCampi()
        frmArticolo.NuovoArticolo()
        'attiva il filtro cmbFiltro
        frmArticolo.AttivaFiltroInCmb = 1

        frmArticolo.intTipoDocAttivo = intTipoDocumento
        frmArticolo.txtCodArticolo.Text = strCodArt
        frmArticolo.bitInserimentoDaDoc = True
        frmArticolo.ShowDialog()

    End Sub
    ''' <summary>
    ''' Same new-article sequence without any link back to a document.
    ''' </summary>
    Public Sub NuovoArticoloInAnagrafica(ByVal frm As Form)
        Dim frmArticolo As New Form_Articoli
        If verificaPrivilegi(3, intIDUtenteConnesso) = False Then
            Exit Sub
        End If
        frmArticolo.Text = "Anagrafica Articoli - " & My.Application.Info.Title
        frmArticolo.Owner = frm
        'imposta il flitro a zero
        frmArticolo.AttivaFiltroInCmb = 0
        frmArticolo.PopolaComboBox()
        frmArticolo.PulisciCampi()
        frmArticolo.NuovoArticolo()
        'attiva il filtro cmbFiltro
        frmArticolo.AttivaFiltroInCmb = 1

        frmArticolo.ShowDialog()

    End Sub
    ''' <summary>
    ''' Blank customer or supplier record. The row argument 0 goes to the constructor, and the
    ''' contact type is set before the combos are filled. Only privilege 1 is checked, whatever
    ''' TipoContatto is.
    ''' </summary>
    Public Sub NuovoInAnagrafica(ByVal frm As Form, ByVal TipoContatto As Integer)
        Dim frmAnagraf As New FrmAnagrafiche(0)
        If verificaPrivilegi(1, intIDUtenteConnesso) = False Then
            Exit Sub
        End If
        frmAnagraf.intIDTipoContatto = TipoContatto
        frmAnagraf.Owner = frm
        frmAnagraf.PopolaComboBox()
        frmAnagraf.NuovoNominativo()
        frmAnagraf.ShowDialog()

    End Sub
    Public Sub ApriRegRapidaNOminativo(ByVal frm As Form, ByVal intIDTipoDoc As Integer, ByVal intIDTipoContatto As Integer, ByVal bitRegistra As Boolean, ByVal intIDAnagrafica As Integer)
        ' Only contact types 1 and 2 are handled: customers check privilege 1 and suppliers
        ' privilege 2. Any other value returns without opening anything.
        If intIDTipoContatto = 1 Then
            If verificaPrivilegi(1, intIDUtenteConnesso) = False Then
                Exit Sub
            End If
            'variabile attiva vidisabilita bottoni
            Dim FrmCliente As New FrmAnagrafiche(0)

            ' Both branches mark quick registration with intRegRapidaInDoc = 1, record the
            ' document type and the caller's form name, hide the list button and show the
            ' save-and-insert button.
            FrmCliente.intRegRapidaInDoc = 1
            FrmCliente.intIDTipoContatto = intIDTipoContatto
            FrmCliente.intIDTipoDoc = intIDTipoDoc
            FrmCliente.Owner = frm
            FrmCliente.frmNomeFormAttivo = frm.Name
            FrmCliente.btnApriElencoAnagrafica.Visible = False
            FrmCliente.Text = "Anagrafica Clienti - Registra e Inserisci - " & My.Application.Info.Title
            FrmCliente.PopolaComboBox()
            FrmCliente.NuovoNominativo()
            FrmCliente.btnSalvaEInserisci.Visible = True
            FrmCliente.ShowDialog()

        ElseIf intIDTipoContatto = 2 Then
            ' In the supplier branch the form is built before privilege 2 is checked; in the
            ' customer branch the check comes first.
            Dim FrmFornit As New FrmAnagrafiche(0)
            If verificaPrivilegi(2, intIDUtenteConnesso) = False Then
                Exit Sub
            End If
            FrmFornit.intRegRapidaInDoc = 1
            FrmFornit.intIDTipoContatto = intIDTipoContatto
            FrmFornit.intIDTipoDoc = intIDTipoDoc
            FrmFornit.Text = "Anagrafica Fornitori - Registra e Inserisci - " & My.Application.Info.Title
            FrmFornit.Owner = frm
            FrmFornit.frmNomeFormAttivo = frm.Name
            FrmFornit.btnApriElencoAnagrafica.Visible = False
            FrmFornit.PopolaComboBox()
            FrmFornit.NuovoNominativo()
            FrmFornit.btnSalvaEInserisci.Visible = True
            FrmFornit.ShowDialog()

        End If

    End Sub
    ''' <summary>
    ''' Opens the customer of a document for editing, with the new, delete and copy buttons hidden.
    ''' </summary>
    Public Sub ModificaClienteInDocumento(ByVal frm As Form, ByVal intIDCl As Integer)
        Dim FrmCliente As New FrmAnagrafiche(0)
        If verificaPrivilegi(1, intIDUtenteConnesso) = False Then
            Exit Sub
        End If
        FrmCliente.Text = "Anagrafica Clienti - " & My.Application.Info.Title
        FrmCliente.Owner = frm
        FrmCliente.intIDTipoContatto = 1
        FrmCliente.frmNomeFormAttivo = frm.Name
        FrmCliente.btnApriElencoAnagrafica.Visible = False
        FrmCliente.btnNuovoCL.Visible = False
        FrmCliente.btnEliminaCL.Visible = False
        FrmCliente.btnCopiaInArchivi.Visible = False
        ' The register button takes the place of the hidden delete button. The next line reads the
        ' register button's location after this move, so the save-and-insert button ends up at the
        ' same point as well.
        FrmCliente.btnRegistraCL.Location = New System.Drawing.Point(FrmCliente.btnEliminaCL.Location.X, FrmCliente.btnEliminaCL.Location.Y)
        FrmCliente.btnSalvaEInserisci.Location = New System.Drawing.Point(FrmCliente.btnRegistraCL.Location.X, FrmCliente.btnRegistraCL.Location.Y)
        FrmCliente.PopolaComboBox()
        FrmCliente.FIltraDatiAnagrafica(intIDCl)
        FrmCliente.ShowDialog()

    End Sub
    ''' <summary>
    ''' Supplier version of ModificaClienteInDocumento. It checks privilege 2, uses contact type 2,
    ''' and moves the buttons the same way.
    ''' </summary>
    Public Sub ModificaFornitoreInDocumento(ByVal frm As Form, ByVal intIDFOrn As Integer)
        Dim FrmFornitore As New FrmAnagrafiche(0)
        If verificaPrivilegi(2, intIDUtenteConnesso) = False Then
            Exit Sub
        End If
        FrmFornitore.Text = "Anagrafica Fornitori - " & My.Application.Info.Title
        FrmFornitore.Owner = frm
        FrmFornitore.intIDTipoContatto = 2
        FrmFornitore.btnApriElencoAnagrafica.Visible = False
        FrmFornitore.frmNomeFormAttivo = frm.Name
        FrmFornitore.btnNuovoCL.Visible = False
        FrmFornitore.btnEliminaCL.Visible = False
        FrmFornitore.btnCopiaInArchivi.Visible = False
        FrmFornitore.btnRegistraCL.Location = New System.Drawing.Point(FrmFornitore.btnEliminaCL.Location.X, FrmFornitore.btnEliminaCL.Location.Y)
        FrmFornitore.btnSalvaEInserisci.Location = New System.Drawing.Point(FrmFornitore.btnRegistraCL.Location.X, FrmFornitore.btnRegistraCL.Location.Y)
        FrmFornitore.PopolaComboBox()
        FrmFornitore.FIltraDatiAnagrafica(intIDFOrn)
        FrmFornitore.ShowDialog()
    End Sub
    ''' <summary>
    ''' The caller's current row is passed to the FrmAnagrafiche constructor. The customer is loaded
    ''' by id after the combos are filled.
    ''' </summary>
    Public Sub ApriClienteInAnagarafica(ByVal frm As Form, ByVal intIDCl As Integer, ByVal nRigaCorr As Integer)
        Dim FrmCliente As New FrmAnagrafiche(nRigaCorr)

        If verificaPrivilegi(1, intIDUtenteConnesso) = False Then
            Exit Sub
        End If
        FrmCliente.intIDTipoContatto = 1
        FrmCliente.Text = "Anagrafica Clienti - " & My.Application.Info.Title
        FrmCliente.Owner = frm
        FrmCliente.PopolaComboBox()
        FrmCliente.FIltraDatiAnagrafica(intIDCl)
        FrmCliente.ShowDialog()

    End Sub
    ''' <summary>
    ''' Supplier version of ApriClienteInAnagarafica, gated by privilege 2.
    ''' </summary>
    Public Sub ApriFornitoreInAnagarafica(ByVal frm As Form, ByVal intIDFOrn As Integer, ByVal nRigaCorr As Integer)
        Dim FrmFornitori As New FrmAnagrafiche(nRigaCorr)
        If verificaPrivilegi(2, intIDUtenteConnesso) = False Then
            Exit Sub
        End If
        FrmFornitori.intIDTipoContatto = 2
        FrmFornitori.Text = "Anagrafica Fornitori - " & My.Application.Info.Title
        FrmFornitori.Owner = frm
        FrmFornitori.PopolaComboBox()
        FrmFornitori.FIltraDatiAnagrafica(intIDFOrn)
        FrmFornitori.ShowDialog()

    End Sub
    ''' <summary>
    ''' The smart-edition test runs before the privilege check. In that edition the user sees an
    ''' information message and no form is built.
    ''' </summary>
    Public Sub NuovoAgenteInAnagrafica(ByVal frm As Form)

        If ModuloAttivaLicenza.DisabilitaPerSmart Then
            MessageBox.Show("Anagrafica Agenti non disponibile per la versione smart", "Funzione non attiva", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim frmagente As New Form_Agenti
        If verificaPrivilegi(5, intIDUtenteConnesso) = False Then
            Exit Sub
        End If
        frmagente.Text = "Anagrafica Agenti di vendita - " & My.Application.Info.Title
        frmagente.Owner = frm
        frmagente.PopolaComboBox()
        frmagente.NuovoNominativo()
        frmagente.ShowDialog()

    End Sub
    ''' <summary>
    ''' Same edition and privilege 5 gates as NuovoAgenteInAnagrafica, then loads one agent by id.
    ''' </summary>
    Public Sub ApriAgenteInAnagarafica(ByVal frm As Form, ByVal intIDAgente As Integer, ByVal nRigaCurr As Integer)
        If ModuloAttivaLicenza.DisabilitaPerSmart Then
            MessageBox.Show("Anagrafica Agenti non disponibile per la versione smart", "Funzione non attiva", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim frmagente As New Form_Agenti
        If verificaPrivilegi(5, intIDUtenteConnesso) = False Then
            Exit Sub
        End If
        frmagente.Text = "Anagrafica Agenti di vendita - " & My.Application.Info.Title
        frmagente.Owner = frm
        frmagente.PopolaComboBox()
        frmagente.FIltraDatiAgente(intIDAgente)
        frmagente.ShowDialog()

    End Sub
    Public Sub ApriVettore(ByVal frm As Form, ByVal strIDAnagrafica As String)
        Dim frmVett As New frmVettore
        Dim intIDAnagrafica As Integer
        frmVett.Owner = frm
        frmVett.Text = "Elenco Vettori - " & My.Application.Info.Title
        frmVett.panAggInDoc.Visible = False
        ' A Nothing or empty id skips filtering, because VB compares strings with Nothing as
        ' empty. Any other text goes through Convert.ToInt32, which throws on non-numeric input.
        If strIDAnagrafica <> Nothing Then
            intIDAnagrafica = Convert.ToInt32(strIDAnagrafica)
            frmVett.FiltraNominativo(intIDAnagrafica)
        End If

        frmVett.ShowDialog()

    End Sub
    Public Sub visUtenti()
        ' Any exception raised while building or showing the users window is caught and dropped,
        ' so the caller never sees it. Privilege 4 gates the window.
        Try
            Dim frmUtenti As New Form_Utenti
            If verificaPrivilegi(4, intIDUtenteConnesso) = False Then
                Exit Sub
            End If
            frmUtenti.Text = My.Application.Info.Title & " - Anagrafica Utenti"
            frmUtenti.ShowDialog()
        Catch ex As Exception

        End Try

    End Sub
    Public Sub visCodiciIva(ByVal frm As Form)
        Dim frmCodiciIva As New DlgCodiciIva

        frmCodiciIva.Owner = frm
        frmCodiciIva.Text = My.Application.Info.Title & " - Codici IVA"
        frmCodiciIva.ShowDialog()
    End Sub
    Public Sub visModPagamento(ByVal frm As Form)
        Dim frmModPagam As New Elenco_ModPagamento

        frmModPagam.Owner = frm
        frmModPagam.Text = My.Application.Info.Title & " - Modalità di Pagamento"

        frmModPagam.ShowDialog()
    End Sub
    ''' <summary>
    ''' The caller is passed through FormChiamante instead of Owner. The data for the account type
    ''' is loaded before the title is set.
    ''' </summary>
    Public Sub visTipoConto(ByVal strTipologiaConto As String, ByVal frm As Form)
        Dim frmTipoConto As New DlgTipoConto
        frmTipoConto.VisualizzaDati(strTipologiaConto)
        frmTipoConto.FormChiamante = frm
        frmTipoConto.Text = My.Application.Info.Title & " - Contabilità - Tipologia Conto"
        frmTipoConto.ShowDialog()
    End Sub
    ''' <summary>
    ''' FiltraBanche receives the caller and the registry id before the bank list is shown.
    ''' </summary>
    Public Sub visElencoBanche(ByVal frm As Form, ByVal intIDAnagrafica As Integer)
        Dim frmBanche As New DlgBanche
        frmBanche.Owner = frm
        frmBanche.Text = My.Application.Info.Title & " - Elenco Banche "
        frmBanche.FiltraBanche(frm, intIDAnagrafica)
        frmBanche.ShowDialog()
    End Sub
    Public Sub visDescrizioneListini()
        Dim frm As New DlgDescrizioneListini


        frm.Text = My.Application.Info.Title & " - Descrizione Listini"
        frm.ShowDialog()
    End Sub
    Public Sub visTabMagazzini()

        Dim frmMagazzini As New ElencoMagazzini

        frmMagazzini.Text = My.Application.Info.Title & " - Tabella Magazzini"
        frmMagazzini.ShowDialog()
    End Sub
    ''' <summary>
    ''' New sales document, opened modeless. The type and its code are selected before
    ''' NuovoDocumento, and privileges come from the type mapping.
    ''' </summary>
    Public Sub NuovoDocumentoDiVendita(ByVal frm As Form, ByVal intIDTipoDoc As Integer, ByVal strCodiceDoc As String)

        If VerificaPrivilegiAperturaDocVendita(intIDTipoDoc) = True Then
            Dim frmDoc As New Form_Documenti
            frmDoc.Owner = frm
            frmDoc.SelezionaTipoDoc(intIDTipoDoc, strCodiceDoc)
            frmDoc.NuovoDocumento()
            frmDoc.Show()
        End If
    End Sub
    ''' <summary>
    ''' DocFattElettronica is set to 1 before SelezionaTipoDoc and NuovoDocumento, so both run with
    ''' the electronic-invoice flag already set.
    ''' </summary>
    Public Sub NuovaFatturaElettronica(ByVal frm As Form, ByVal intIDTipoDoc As Integer, ByVal strCodiceDoc As String)

        If VerificaPrivilegiAperturaDocVendita(intIDTipoDoc) = True Then
            Dim frmDoc As New Form_Documenti
            frmDoc.Owner = frm
            frmDoc.DocFattElettronica = 1
            frmDoc.SelezionaTipoDoc(intIDTipoDoc, strCodiceDoc)
            frmDoc.NuovoDocumento()
            frmDoc.Show()
        End If
    End Sub
    Public Sub ApriCategoriaNominativo(ByVal frm As Form)
        Dim frmCategNominat As New DlgCategoriaClienti

        frmCategNominat.Owner = frm
        frmCategNominat.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens an existing sales document. Registra is set False, the type and code are selected, and
    ''' the fields are cleared before VIsualizzaDocumento loads intIDDoc.
    ''' </summary>
    Public Sub ApriDocumentoDiVendita(ByVal frm As Form, ByVal intIDDoc As Integer, ByVal intIDTipoDoc As Integer, Optional ByVal strCodiceDoc As String = Nothing)

        If VerificaPrivilegiAperturaDocVendita(intIDTipoDoc) = True Then
            Dim frmDoc As New Form_Documenti
            frmDoc.Owner = frm
            frmDoc.Registra = False
            frmDoc.SelezionaTipoDoc(intIDTipoDoc, strCodiceDoc)
            frmDoc.PulisciCampi()
            frmDoc.VIsualizzaDocumento(intIDDoc)
            frmDoc.Show()

        End If
    End Sub
    ''' <summary>
    ''' Document archive for one type, opened modeless with no privilege check.
    ''' </summary>
    Public Sub ApriArchivioDoc(ByVal frm As Form, ByVal intIDTipoDoc As Integer)
        Dim frmArchivioDoc As New ArchivioDocumenti
        frmArchivioDoc.Owner = frm
        frmArchivioDoc.ApriTipoArchivio(intIDTipoDoc)
        frmArchivioDoc.Show()
    End Sub
    ''' <summary>
    ''' Export window for a document type, using the same ApriTipoArchivio call as the archive.
    ''' </summary>
    Public Sub ApriFormExportDatev(ByVal frm As Form, ByVal intIDTipoDoc As Integer)
        Dim frmArchivioDoc As New FrmEsportaDocXDatev
        frmArchivioDoc.Owner = frm
        frmArchivioDoc.ApriTipoArchivio(intIDTipoDoc)
        frmArchivioDoc.Show()

    End Sub
    ''' <summary>
    ''' The privilege check comes first and the already-open check second. A second copy of
    ''' Form_DDTFornitori is refused with a message. TipoDoc is set before NuovoDocumento.
    ''' </summary>
    Public Sub NuovoResoDaCliente(ByVal frm As Form, ByVal intIDTipoDoc As Integer)

        If VerificaPrivilegiAperturaDocVendita(intIDTipoDoc) = True Then
            If VerificaFormAperto(Form_DDTFornitori.Name) Then
                MessageBox.Show("Doc. Reso da Cliente / D.D.T. Ricevuto già aperto!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim frmDoc As New Form_DDTFornitori
            frmDoc.Owner = frm
            frmDoc.TipoDoc(intIDTipoDoc)
            frmDoc.Text = My.Application.Info.Title & " - Registraz. Doc. Reso da Cliente / D.D.T. Ricevuto - Anno:" & DataNow.Year
            frmDoc.NuovoDocumento()
            frmDoc.Show()

        End If
    End Sub

    ''' <summary>
    ''' Opening an existing return goes straight to the window. Only NuovoResoDaCliente checks
    ''' privileges and looks for an already open copy.
    ''' </summary>
    Public Sub ApriResoDaCliente(ByVal frm As Form, ByVal intIDDoc As Integer, ByVal intIDTipoDoc As Integer)

        Dim frmDoc As New Form_DDTFornitori
        frmDoc.Owner = frm
        frmDoc.Registra = False
        frmDoc.TipoDoc(intIDTipoDoc)
        frmDoc.Text = My.Application.Info.Title & " - Registraz. Doc. Reso da Cliente / D.D.T. Ricevuto - Anno:" & DataNow.Year
        frmDoc.PulisciCampi()
        frmDoc.SQLVIsualizzaDocumento(intIDDoc)
        frmDoc.Show()

    End Sub
    ''' <summary>
    ''' The document type is fixed at 11, which VerificaPrivilegiAperturaDocVendita maps to
    ''' privilege 9. Existing documents are not tested for an already open window.
    ''' </summary>
    Public Sub ApriDDTDaFornitore(ByVal frm As Form, ByVal intIDBollaFornitori As Integer)
        Dim frmDoc As New Form_DDTFornitori
        intTipoDocumento = 11
        If VerificaPrivilegiAperturaDocVendita(intTipoDocumento) = True Then
            frmDoc.Owner = frm
            frmDoc.Registra = False
            frmDoc.TipoDoc(intTipoDocumento)
            frmDoc.Text = My.Application.Info.Title & " - Registraz. D.D.T. di acquisto da Fornitore - Anno:" & DataNow.Year
            frmDoc.PulisciCampi()
            frmDoc.SQLVIsualizzaDocumento(intIDBollaFornitori)
            frmDoc.Show()

        End If
    End Sub
    ''' <summary>
    ''' New purchase delivery note, type 11 and privilege 9. Only one Form_DDTFornitori may be open,
    ''' and that covers return windows too, since they use the same form.
    ''' </summary>
    Public Sub NuovoDDTDaFornitore(ByVal frm As Form)

        intTipoDocumento = 11
        If VerificaPrivilegiAperturaDocVendita(intTipoDocumento) = True Then
            If VerificaFormAperto(Form_DDTFornitori.Name) Then
                MessageBox.Show("Form Reg. D.D.T. Acquisto già aperto!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim frmDoc As New Form_DDTFornitori
            frmDoc.Owner = frm
            frmDoc.TipoDoc(intTipoDocumento)
            frmDoc.Text = My.Application.Info.Title & " - Registraz. D.D.T. di acquisto da Fornitore - Anno:" & DataNow.Year
            frmDoc.NuovoDocumento()
            frmDoc.Show()

        End If
    End Sub
    ''' <summary>
    ''' Existing purchase invoice with stock loading. The type is stored in intTipoDocumento before
    ''' SelezionaTipoDoc, which takes no argument.
    ''' </summary>
    Public Sub ApriRegFattCarico(ByVal frm As Form, ByVal intIDFattura As Integer, ByVal intIDTipoDoc As Integer)
        Dim frmDoc As New Form_FattCaricoMagazzino
        If VerificaPrivilegiAperturaDocVendita(intIDTipoDoc) = True Then
            frmDoc.Owner = frm
            frmDoc.Registra = False
            frmDoc.intTipoDocumento = intIDTipoDoc
            frmDoc.SelezionaTipoDoc()
            frmDoc.PulisciCampi()
            frmDoc.SQLVIsualizzaDocumento(intIDFattura)
            frmDoc.Show()


        End If
    End Sub
    Public Sub NuovoRegFattCarico(ByVal frm As Form, ByVal intIDTipoDoc As Integer)
        If VerificaPrivilegiAperturaDocVendita(intIDTipoDoc) = True Then
            If VerificaFormAperto(Form_FattCaricoMagazzino.Name) Then
                MessageBox.Show("Form Reg. Fattura con Carico Magazzino già aperto!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim frmDoc As New Form_FattCaricoMagazzino
            frmDoc.Owner = frm
            frmDoc.intTipoDocumento = intIDTipoDoc
            frmDoc.SelezionaTipoDoc()
            ' Type 10 hides the include-invoices menu and type 14 shows it. Any other type leaves
            ' the menu as designed.
            If intIDTipoDoc = 10 Then 'note di accr merce no fattura
                frmDoc.Mnu_IncludiFattCaricoMag.Visible = False
            ElseIf intIDTipoDoc = 14 Then 'fatture
                frmDoc.Mnu_IncludiFattCaricoMag.Visible = True
            End If
            frmDoc.NuovoDocumento()
            frmDoc.Show()
        End If
    End Sub
    ''' <summary>
    ''' The type is fixed at 3, which the mapping checks against privilege 11. The document loads
    ''' with False as the second argument of SQLVIsualizzaDocumento.
    ''' </summary>
    Public Sub ApriFatturaFornitore(ByVal frm As Form, ByVal intIDRegFatt As Integer)
        Dim frmDoc As New Form_RegFatture
        intTipoDocumento = 3
        If VerificaPrivilegiAperturaDocVendita(intTipoDocumento) = True Then
            frmDoc.Owner = frm
            frmDoc.TipoDoc(intTipoDocumento)
            frmDoc.PopolaComboBox()
            frmDoc.PulisciCampi()
            frmDoc.SQLVIsualizzaDocumento(intIDRegFatt, False)
            frmDoc.Show()

        End If
    End Sub
    ''' <summary>
    ''' New supplier invoice, refused while a Form_RegFatture is already open.
    ''' </summary>
    Public Sub NuovaFatturaFornitore(ByVal frm As Form)
        intTipoDocumento = 3
        If VerificaPrivilegiAperturaDocVendita(intTipoDocumento) = True Then
            If VerificaFormAperto(Form_RegFatture.Name) Then
                MessageBox.Show("Form Reg. Fattura da Fornitore già aperto!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim frmDoc As New Form_RegFatture
            frmDoc.Owner = frm
            frmDoc.TipoDoc(intTipoDocumento)
            frmDoc.PopolaComboBox()
            frmDoc.PulisciCampi()
            frmDoc.NuovoDocumento()
            frmDoc.Show()

        End If
    End Sub
    ''' <summary>
    ''' Type 13 shares privilege 7 with type 6 in VerificaPrivilegiAperturaDocVendita.
    ''' </summary>
    Public Sub ApriRegNotaAccFornitore(ByVal frm As Form, ByVal intIDRegNC As Integer)
        intTipoDocumento = 13
        If VerificaPrivilegiAperturaDocVendita(intTipoDocumento) = True Then
            Dim frmDoc As New Form_RegNCreditoForn
            frmDoc.Owner = frm
            frmDoc.TipoDoc(intTipoDocumento)
            frmDoc.PopolaComboBox()
            frmDoc.PulisciCampi()
            frmDoc.VIsualizzaDocumento(intIDRegNC, False)
            frmDoc.Show()

        End If
    End Sub
    Public Sub NuovaRegNotaAccFornitore(ByVal frm As Form)
        intTipoDocumento = 13
        If VerificaPrivilegiAperturaDocVendita(intTipoDocumento) = True Then
            If VerificaFormAperto(Form_RegNCreditoForn.Name) Then
                MessageBox.Show("Form Reg. Nota Di Credito da Fornitore!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim frmDoc As New Form_RegNCreditoForn
            frmDoc.Owner = frm
            frmDoc.TipoDoc(intTipoDocumento)
            frmDoc.PopolaComboBox()
            frmDoc.PulisciCampi()
            frmDoc.NuovoDocumento()
            frmDoc.Show()

        End If
    End Sub
    ''' <summary>
    ''' New counter sale. The licence code is read and trimmed, _GenCod runs, and then the code is
    ''' compared with the four edition values.
    ''' </summary>
    Public Sub NuovaVenditaBanco(ByVal frm As Form, ByVal _ModalitàForm As String)
        intTipoDocumento = 8
        Dim CodAtt As String = Trim(ModuloAttivaLicenza._LeggiCodAttivazLicenza())
        ModuloAttivaLicenza._GenCod()
        If VerificaPrivilegiAperturaDocVendita(intTipoDocumento) = True Then
            Dim bitApriFormDoc As Boolean
            ' A code equal to any of the four edition values sets the flag False; any other code,
            ' including an unactivated one, sets it True. So a licence matching
            ' VersioneSmartSenzaModuli can never get the touch screen here.
            If CodAtt = ModuloAttivaLicenza.VersioneFullSenzaModuli Then
                bitApriFormDoc = False

            ElseIf CodAtt = ModuloAttivaLicenza.VersioneFullConModuloSV Then
                bitApriFormDoc = False
            ElseIf CodAtt = ModuloAttivaLicenza.VersioneSmartSenzaModuli Then
                bitApriFormDoc = False
            ElseIf CodAtt = ModuloAttivaLicenza.VersioneSmartConModuloSV Then
                bitApriFormDoc = False
            Else 'non attivata, visuallizzo come se fosse full
                bitApriFormDoc = True
            End If

            ' "ModalitàTouch" opens the touch screen only while the flag is True. "ModalitàDoc"
            ' always opens Form_Documenti. Touch mode with the flag False, or any other mode
            ' string, opens nothing.
            If _ModalitàForm = "ModalitàTouch" And bitApriFormDoc = True Then

                Dim frm1 As New VBTouch_Screen
                frm1.Owner = frm
                frm1.ValorizzaNumCol()
                frm1.Inizializza(intTipoDocumento)
                frm1.NuovoDocumento()
                frm1.Text = My.Application.Info.Title & " - Documento di Vendita al Banco - Anno:" & DataNow.Year
                frm1.Show()

            ElseIf _ModalitàForm = "ModalitàDoc" Then
                Dim frmDoc As New Form_Documenti
                frmDoc.Owner = frm
                frmDoc.SelezionaTipoDoc(intTipoDocumento, "")
                frmDoc.NuovoDocumento()
                frmDoc.Show()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Opens an existing counter sale. The edition check is the same as in NuovaVenditaBanco, but
    ''' the mode comes from the chkModalitàTouch setting instead of an argument.
    ''' </summary>
    Public Sub ApriVenditaBanco(ByVal frm As Form, ByVal intIDVenditaABanco As Integer)
        intTipoDocumento = 8
        Dim CodAtt As String = Trim(ModuloAttivaLicenza._LeggiCodAttivazLicenza())
        ModuloAttivaLicenza._GenCod()
        If VerificaPrivilegiAperturaDocVendita(intTipoDocumento) = True Then
            Dim bitApriFormDoc As Boolean
            If CodAtt = ModuloAttivaLicenza.VersioneFullSenzaModuli Then
                bitApriFormDoc = False

            ElseIf CodAtt = ModuloAttivaLicenza.VersioneFullConModuloSV Then
                bitApriFormDoc = False
            ElseIf CodAtt = ModuloAttivaLicenza.VersioneSmartSenzaModuli Then
                bitApriFormDoc = False
            ElseIf CodAtt = ModuloAttivaLicenza.VersioneSmartConModuloSV Then
                bitApriFormDoc = False
            Else 'non attivata, visuallizzo come se fosse full
                bitApriFormDoc = True
            End If

            ' The touch screen opens only when the setting is on and the flag is True, and only
            ' one copy is allowed. Every other case falls back to Form_Documenti, so no
            ' combination of setting and edition ends up opening nothing.
            If _VisStatoCheckBox("chkModalitàTouch", "") = True And bitApriFormDoc = True Then
                If VerificaFormAperto(VBTouch_Screen.Name) Then
                    MessageBox.Show("Form Reg. Vendita a Banco già aperto!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                Dim frm1 As New VBTouch_Screen
                frm1.Owner = frm
                frm1.ValorizzaNumCol()
                frm1.Inizializza(intTipoDocumento)
                frm1.PulisciCampi()
                frm1.SQLVIsualizzaDocumento(intIDVenditaABanco)
                frm1.Text = My.Application.Info.Title & " - Documento di Vendita al Banco - Anno:" & DataNow.Year
                ' When the caller is Form_Scadenzario or SituazionePagamenti, tab index 2 is
                ' selected and the New button hidden. The same is done for Form_Documenti below.
                If frm.Name = "Form_Scadenzario" Or frm.Name = "SituazionePagamenti" Then
                    frm1.TabConfigurazione.SelectedIndex = 2
                    frm1.btnNuovo.Visible = False
                End If
                frm1.Show()
            Else
                Dim frmDoc As New Form_Documenti
                frmDoc.Owner = frm
                frmDoc.Registra = False
                frmDoc.SelezionaTipoDoc(intTipoDocumento, "")
                frmDoc.PulisciCampi()
                frmDoc.VIsualizzaDocumento(intIDVenditaABanco)
                If frm.Name = "Form_Scadenzario" Or frm.Name = "SituazionePagamenti" Then
                    frmDoc.TabControl1.SelectedIndex = 2
                    frmDoc.btnNuovo.Visible = False
                End If
                frmDoc.Show()
            End If

        End If
    End Sub
    ''' <summary>
    ''' Privilege 17 gates the stock movements window. If one is already open, the procedure returns
    ''' silently, with no message and no focus change.
    ''' </summary>
    Public Sub visMovimenti()
        Dim frmmov As New Form_Movimenti
        If verificaPrivilegi(17, intIDUtenteConnesso) = False Then
            Exit Sub
        End If
        frmmov.Text = My.Application.Info.Title & " - Movimenti Magazzino"


        If VerificaFormAperto("Form_Movimenti") = True Then

        Else
            frmmov.Show()
        End If

    End Sub
    ''' <summary>
    ''' Privilege 20 gates loading. An open "Carico" window makes the call do nothing. Otherwise the
    ''' combos are filled and the fields cleared before the article, customer, supplier and
    ''' warehouse are shown.
    ''' </summary>
    Public Sub visCarico(ByVal frm As Form, ByVal intIDArt As Integer, ByVal intIDCl As Integer, ByVal intIDForn As Integer, ByVal intIDMag As Integer)
        If verificaPrivilegi(20, intIDUtenteConnesso) = False Then
            Exit Sub
        End If

        If VerificaFormAperto("Carico") = True Then

        Else
            Dim frmCarico As New Carico

            frmCarico.Owner = frm
            frmCarico.PopolaComboBox()
            frmCarico.PulisciCampi()
            frmCarico.VIsualizzaArticolo(intIDArt, intIDCl, intIDForn, intIDMag)

            frmCarico.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Same as visCarico for unloading, with privilege 21 and the "Scarica" window name.
    ''' </summary>
    Public Sub visSCarica(ByVal frm As Form, ByVal intIDArt As Integer, ByVal intIDCl As Integer, ByVal intIDForn As Integer, ByVal intIDMag As Integer)
        If verificaPrivilegi(21, intIDUtenteConnesso) = False Then
            Exit Sub
        End If
        If VerificaFormAperto("Scarica") = True Then

        Else
            Dim frmSCarica As New Scarica

            frmSCarica.Owner = frm
            frmSCarica.PopolaComboBox()
            frmSCarica.PulisciCampi()
            frmSCarica.VIsualizzaArticolo(intIDArt, intIDCl, intIDForn, intIDMag)

            frmSCarica.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Stock adjustment opens without any privilege check. The warehouse combo is filled before
    ''' FiltraArticolo receives the caller, the article and the warehouse.
    ''' </summary>
    Public Sub visRettificaQta(ByVal frm As Form, ByVal intIDmag As Integer, ByVal intIDArt As Integer)
        Dim RettificaGiacen As New RettificaGiacenza

        RettificaGiacen.Owner = frm

        RettificaGiacen.Text = My.Application.Info.Title & " - Rettifica Giacenza"
        RettificaGiacen.PopolaCmbMagazzino()
        RettificaGiacen.FiltraArticolo(frm, intIDArt, intIDmag)

        RettificaGiacen.ShowDialog()
    End Sub
    ''' <summary>
    ''' Privilege 18 gates the inventory window, which opens modeless.
    ''' </summary>
    Public Sub visInventario()
        If verificaPrivilegi(18, intIDUtenteConnesso) = False Then
            Exit Sub
        End If
        Dim frminv As New Frm_Inventario
        frminv.Text = My.Application.Info.Title & " - Inventario"

        frminv.Show()
    End Sub
    Public Sub visArticoliInEsaurimento()
        Dim frmArtiColiEsaurimento As New Form_SituazioniScorte

        frmArtiColiEsaurimento.Text = My.Application.Info.Title & " - Articoli in esaurimento"
        frmArtiColiEsaurimento.Show()
    End Sub
    ''' <summary>
    ''' Privilege 22 gates company settings. The current tab's data is loaded before the window is
    ''' shown, and Show returns at once.
    ''' </summary>
    Public Sub visAzienda(ByVal frm As Form)
        If verificaPrivilegi(22, intIDUtenteConnesso) = False Then
            Exit Sub
        End If
        Dim frmAzie As New Form_Impostazioni

        frmAzie.Owner = frm
        frmAzie.Text = My.Application.Info.Title & " - Anagrafica Azienda"
        frmAzie.CaricaDatiSchedaCorrente()
        frmAzie.Show()
    End Sub
    ''' <summary>
    ''' Privilege 24 gates the commissions list.
    ''' </summary>
    Public Sub VisElencoProvvigioni()
        If verificaPrivilegi(24, intIDUtenteConnesso) = False Then
            Exit Sub
        End If
        Dim frmelencoprov As New Form_ElencoProvvigioni
        frmelencoprov.Text = My.Application.Info.Title & " - Elenco Provvigioni - Anno:" & DataNow.Year
        frmelencoprov.ShowDialog()

    End Sub
    ''' <summary>
    ''' Privilege 25 gates the e-mail window.
    ''' </summary>
    Public Sub visInviaEmail(ByVal frm As Form)
        If verificaPrivilegi(25, intIDUtenteConnesso) = False Then
            Exit Sub
        End If
        Dim frmpostaelettr As New frmInviaEmail
        frmpostaelettr.Owner = frm
        frmpostaelettr.ShowDialog()
    End Sub
    ''' <summary>
    ''' Privilege 26 gates the reminders window.
    ''' </summary>
    Public Sub visMemo()
        If verificaPrivilegi(26, intIDUtenteConnesso) = False Then
            Exit Sub
        End If
        Dim frmpromemoria As New Memo

        frmpromemoria.Text = My.Application.Info.Title & " - Promemoria"
        frmpromemoria.ShowDialog()

    End Sub
    Public Sub visPromemoriaConti(ByVal frm As Form, ByVal intTipoContatto As Integer, ByVal intIDAnagrafica As Integer)

        Dim frmPromemConti As New PromemoriaConti
        frmPromemConti.Owner = frm

        frmPromemConti.Text = My.Application.Info.Title & " - Promemoria Conti"

        frmPromemConti.ShowDialog()
    End Sub
    ''' <summary>
    ''' Privilege 28 gates the VAT journal.
    ''' </summary>
    Public Sub visPrimaNotaIva()
        If verificaPrivilegi(28, intIDUtenteConnesso) = False Then
            Exit Sub
        End If
        Dim frmPrimaNotaIva As New PrimaNotaIVA
        frmPrimaNotaIva.Text = My.Application.Info.Title & " - Prima Nota IVA"
        frmPrimaNotaIva.ShowDialog()

    End Sub

    ''' <summary>
    ''' Privilege 27 gates the general journal. visContiPredefiniti checks the same number.
    ''' </summary>
    Public Sub visPrimaNotaContabile()

        If verificaPrivilegi(27, intIDUtenteConnesso) = False Then
            Exit Sub
        End If
        Dim frmPrimaNotaContabile As New PrimaNotaContabile
        frmPrimaNotaContabile.Text = My.Application.Info.Title & " - Prima Nota Contabile"
        frmPrimaNotaContabile.ShowDialog()

    End Sub
    ''' <summary>
    ''' Privilege 29 gates the VAT deadline list.
    ''' </summary>
    Public Sub visScadenzarioIVA()
        If verificaPrivilegi(29, intIDUtenteConnesso) = False Then
            Exit Sub
        End If
        Dim frmScadIVA As New ScadenzarioIVA
        frmScadIVA.Text = My.Application.Info.Title & " - Scadenzario IVA - Anno:" & DataNow.Year
        frmScadIVA.ShowDialog()

    End Sub

    ''' <summary>
    ''' Privilege 30 gates this summary and also the payment deadlines window. The contact type is
    ''' set to 1 before showing.
    ''' </summary>
    Public Sub visRiepilogoDocEntrateUscite()
        If verificaPrivilegi(30, intIDUtenteConnesso) = False Then
            Exit Sub
        End If
        Dim frmElencoDocumenti As New Form_RiepilogoSaldo
        frmElencoDocumenti.intIDTipoContatto = 1
        frmElencoDocumenti.Text = My.Application.Info.Title & " - Elenco Documenti Entrate / Uscite"
        frmElencoDocumenti.ShowDialog()
    End Sub

    Public Sub visScadPagamenti()
        If verificaPrivilegi(30, intIDUtenteConnesso) = False Then
            Exit Sub
        End If
        Dim frmScadPag As New SituazionePagamenti
        frmScadPag.Text = My.Application.Info.Title & " - Scadenze Pagamenti"
        frmScadPag.ShowDialog()

    End Sub


    ''' <summary>
    ''' Maps a document type to the privilege that must pass before it opens. The result starts True
    ''' and turns False only when a listed type fails its check. Types with no case, such as 4, 7,
    ''' 9, 14, 16, 17 or 20, return True without calling verificaPrivilegi. For example, type 11
    ''' tests privilege 9 and type 1 tests privilege 8.
    ''' </summary>
    Public Function VerificaPrivilegiAperturaDocVendita(ByVal intIDTipoDOc As Integer) As Boolean
        Dim bitIDUtentePrivilegioAbilitato As Boolean = True

        Select Case intIDTipoDOc
            Case 1 'ordini da cliente
                If verificaPrivilegi(8, intIDUtenteConnesso) = False Then
                    bitIDUtentePrivilegioAbilitato = False
                End If
            Case 2 'ordini a fornitore
                If verificaPrivilegi(6, intIDUtenteConnesso) = False Then
                    bitIDUtentePrivilegioAbilitato = False
                End If
            ' Types 6 and 13 both test privilege 7, so a user holding it passes for both.
            Case 6, 13 'damo precedenza nella scelta delle note credito a quelle a cliente...
                If verificaPrivilegi(7, intIDUtenteConnesso) = False Then
                    bitIDUtentePrivilegioAbilitato = False
                End If
            Case 8 'vendite a banco
                If verificaPrivilegi(14, intIDUtenteConnesso) = False Then
                    bitIDUtentePrivilegioAbilitato = False
                End If
            Case 12 'preventivi a cliente
                If verificaPrivilegi(15, intIDUtenteConnesso) = False Then
                    bitIDUtentePrivilegioAbilitato = False
                End If
            Case 5 'DDT cliente
                If verificaPrivilegi(12, intIDUtenteConnesso) = False Then
                    bitIDUtentePrivilegioAbilitato = False
                End If
            Case 3 'Fatt acquisto
                If verificaPrivilegi(11, intIDUtenteConnesso) = False Then
                    bitIDUtentePrivilegioAbilitato = False
                End If
            Case 10 'nota accredito fornit
                If verificaPrivilegi(10, intIDUtenteConnesso) = False Then
                    bitIDUtentePrivilegioAbilitato = False
                End If
            Case 11 'DDT fornitore
                If verificaPrivilegi(9, intIDUtenteConnesso) = False Then
                    bitIDUtentePrivilegioAbilitato = False
                End If
        End Select
        Return bitIDUtentePrivilegioAbilitato
    End Function

    ''' <summary>
    ''' Lists documents of one type that can be included in a container document. The name-selection
    ''' button is visible only when the type to include is 5 or 6.
    ''' </summary>
    Public Sub ApriElencoDocDaIncludere(ByVal frm As Form, ByVal intIDAnagrafica As Integer, ByVal intTipoDoc_Contenitore As Integer, ByVal intTipoDoc_daIncludere As Integer)

        Dim frmElencoDocDaIncludere As New ElencoDocDaIncludere
        frmElencoDocDaIncludere.Owner = frm
        frmElencoDocDaIncludere.TipoDocContenitore(intTipoDoc_Contenitore, intTipoDoc_daIncludere, intIDAnagrafica)
        If intTipoDoc_daIncludere = 5 Then
            frmElencoDocDaIncludere.btnSelNominativo.Visible = True

        ElseIf intTipoDoc_daIncludere = 6 Then
            frmElencoDocDaIncludere.btnSelNominativo.Visible = True

        Else
            frmElencoDocDaIncludere.btnSelNominativo.Visible = False

        End If

        frmElencoDocDaIncludere.ShowDialog()

    End Sub
    ''' <summary>
    ''' Invoice generation from other documents. The type combo is disabled so the container type
    ''' passed in cannot be changed, and the generate button is shown.
    ''' </summary>
    Public Sub GeneraFatturaDaDoc(ByVal frm As Form, ByVal intIDAnagrafica As Integer, ByVal intTipoDoc_Contenitore As Integer, ByVal intTipoDoc_daIncludere As Integer)
        Dim frmGeneraFattura As New FrmGeneraFattura
        frmGeneraFattura.Owner = frm

        frmGeneraFattura.TipoDocContenitore(intTipoDoc_Contenitore, intTipoDoc_daIncludere, intIDAnagrafica)
        frmGeneraFattura.cmbTipoDoc.Enabled = False
        frmGeneraFattura.btnGeneraFatt.Visible = True

        frmGeneraFattura.ShowDialog()
    End Sub
    ''' <summary>
    ''' Credit-note offset against a customer's invoices. The amount to offset, the net payable and
    ''' the invoice date all go to FiltraDati before the dialog opens.
    ''' </summary>
    Public Sub ApriFormStornaInFattura(ByVal frm As Form, ByVal intID_Cliente As Integer, ByVal strCliente As String, ByVal strDescrizioneNotaAcc As String, ByVal intIDNotaAcc As Integer, ByVal valImportoDaStonare As Decimal, ByVal valNettoAPagareNc As Decimal, ByVal dataFattura As Date)
        Dim FormAvere As New Form_StornaInFatture
        FormAvere.Owner = frm
        FormAvere.FiltraDati(intID_Cliente, strCliente, strDescrizioneNotaAcc, intIDNotaAcc, valImportoDaStonare, valNettoAPagareNc, dataFattura)
        FormAvere.ShowDialog()
    End Sub

    ''' <summary>
    ''' Supplier version. _numRiga is set before FiltraDati, so the row number is already stored
    ''' when the data is filtered.
    ''' </summary>
    Public Sub ApriFormStornaInFatturaForn(ByVal frm As Form, ByVal intID_Fornitore As Integer, ByVal strFornitore As String, ByVal strDescrizioneNotaAcc As String, ByVal intIDNotaAcc As Integer, ByVal valImportoDaStonare As Decimal, ByVal dataFattura As Date, ByVal numRiga As Integer)
        Dim FormStornaFatForn As New Form_StornaInFatturaForn
        FormStornaFatForn.Owner = frm
        FormStornaFatForn._numRiga = numRiga
        FormStornaFatForn.FiltraDati(intID_Fornitore, strFornitore, strDescrizioneNotaAcc, intIDNotaAcc, valImportoDaStonare, dataFattura)
        FormStornaFatForn.ShowDialog()


    End Sub
    ''' <summary>
    ''' PDF save for one document. Both e-mail flags are set before ValorizzaVariabili receives the
    ''' document and print options.
    ''' </summary>
    Public Sub visRegDocPDF(ByVal frm As Form, ByVal intIDTipoDoc As Integer, ByVal intIDDoc As Integer, ByVal TipoFattura As String, ByVal TipoDDt As String, ByVal TipoPreventivo As String, ByVal bitStampaPrzIvati As Boolean, ByVal collectionSelectDoc As Collection, ByVal intDataProdLottoUgualeDataDoc As Integer, ByVal bitInviaEmailDopoPdf As Boolean, ByVal bitInviaEmailAlCommercialista As Boolean)
        Dim frmSelPath As New SelPathFilePDF
        frmSelPath.Owner = frm
        frmSelPath.bitInviaEmailDopoPdf = bitInviaEmailDopoPdf
        frmSelPath.bitInviaEmailAlCommercialista = bitInviaEmailAlCommercialista
        frmSelPath.ValorizzaVariabili(intIDTipoDoc, intIDDoc, TipoFattura, TipoDDt, TipoPreventivo, bitStampaPrzIvati, collectionSelectDoc, intDataProdLottoUgualeDataDoc)
        frmSelPath.ShowDialog()
    End Sub

    ''' <summary>
    ''' Multiple-document variant. The send list dataset and the single-recipient flag are set
    ''' before ValorizzaVariabili. bitInviaEmailAlCommercialista is not assigned on this path.
    ''' </summary>
    Public Sub visRegDocPDF_Multiplo(ByVal frm As Form, ByVal intIDTipoDoc As Integer, ByVal intIDDoc As Integer, ByVal TipoFattura As String, ByVal TipoDDt As String, ByVal TipoPreventivo As String, ByVal bitStampaPrzIvati As Boolean, ByVal collectionSelectDoc As Collection, ByVal intDataProdLottoUgualeDataDoc As Integer, ByVal bitInviaEmailDopoPdf As Boolean, ByVal _DSElencoDocInvioMultiplo As DataSet, ByVal _bitUnicoNominativo As Boolean)
        Dim frmSelPath As New SelPathFilePDF
        frmSelPath.Owner = frm
        frmSelPath._bitUnicoNominativo = _bitUnicoNominativo
        frmSelPath.bitInviaEmailDopoPdf = bitInviaEmailDopoPdf
        frmSelPath._DSElencoDocInvioMultiplo = _DSElencoDocInvioMultiplo
        frmSelPath.ValorizzaVariabili(intIDTipoDoc, intIDDoc, TipoFattura, TipoDDt, TipoPreventivo, bitStampaPrzIvati, collectionSelectDoc, intDataProdLottoUgualeDataDoc)
        frmSelPath.ShowDialog()
    End Sub

    ''' <summary>
    ''' Document expenses dialog. The document type and account type go to Visualizza before the
    ''' dialog opens.
    ''' </summary>
    Public Sub VisSpese(ByVal frm As Form, ByVal intIDTipoDoc As Integer, ByVal strTipologiaConto As String)
        Dim frmspese As New DlgSpese
        frmspese.Owner = frm
        frmspese.Text = My.Application.Info.Title & " - Spese Documento"
        frmspese.Visualizza(intIDTipoDoc, strTipologiaConto)
        frmspese.ShowDialog()
    End Sub
    Public Sub ApriScadenze(ByVal frm As Form)

        ' Only one deadline list may be open. A second request shows a message and stops.
        If VerificaFormAperto(Form_Scadenzario.Name) = True Then
            MessageBox.Show("Elenco Scadenze già aperto!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim formScadenz As New Form_Scadenzario
        formScadenz.Owner = frm
        ' Show returns immediately, so FiltraScadenze runs on a window that is already displayed.
        formScadenz.Show()
        formScadenz.FiltraScadenze()
    End Sub
    ''' <summary>
    ''' The selected items and the source table name are handed to the copy dialog as properties
    ''' before it opens.
    ''' </summary>
    Public Sub visCopiaInArchivi(ByVal frm As Form, ByVal _tabOrigine As String, ByVal _ElemSelezionati As Collection)
        Dim frmCopiInArch As New CopiaInArchivi
        frmCopiInArch.Owner = frm
        frmCopiInArch.CollElemSelezionati = _ElemSelezionati
        frmCopiInArch.TabOrigine = _tabOrigine
        frmCopiInArch.ShowDialog()
    End Sub

    ''' <summary>
    ''' Unlike opening an existing one, a new non-fiscal load checks privilege 20 directly. It is
    ''' refused while any Form_FattCaricoMagazzino is open, whatever document type that window
    ''' holds.
    ''' </summary>
    Public Sub NuovoMovCaricoNonFiscale(ByVal frm As Form, ByVal intIDTipoDoc As Integer)
        If verificaPrivilegi(20, intIDUtenteConnesso) = False Then
            Exit Sub
        End If
        If VerificaFormAperto(Form_FattCaricoMagazzino.Name) Then
            MessageBox.Show("Documento già aperto!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim frmDoc As New Form_FattCaricoMagazzino

        frmDoc.Owner = frm
        frmDoc.intTipoDocumento = intIDTipoDoc
        frmDoc.SelezionaTipoDoc()
        frmDoc.NuovoDocumento()
        frmDoc.Show()

    End Sub
    ''' <summary>
    ''' Opening an existing non-fiscal load uses the type mapping instead of privilege 20.
    ''' </summary>
    Public Sub ApriMovCaricoNonFiscale(ByVal frm As Form, ByVal intIDDoc As Integer, ByVal intIDTipoDoc As Integer)
        Dim frmDoc As New Form_FattCaricoMagazzino
        If VerificaPrivilegiAperturaDocVendita(intIDTipoDoc) = True Then
            frmDoc.Owner = frm
            frmDoc.Registra = False
            frmDoc.intTipoDocumento = intIDTipoDoc
            frmDoc.SelezionaTipoDoc()
            frmDoc.PulisciCampi()
            frmDoc.SQLVIsualizzaDocumento(intIDDoc)
            frmDoc.Show()


        End If
    End Sub

    ''' <summary>
    ''' The document id and Registra are only set as properties before Show; this procedure calls no
    ''' load method on the window.
    ''' </summary>
    Public Sub ApriDocSpostamentoMagazzino(ByVal frm As Form, ByVal intIDDoc As Integer, bitRegistra As Boolean)
        Dim frmDoc As New FormSpostaTraMagazzini
        If VerificaPrivilegiAperturaDocVendita(20) = True Then
            frmDoc.Owner = frm
            frmDoc.intIDDocumento = intIDDoc
            frmDoc.Registra = bitRegistra
            frmDoc.Text = My.Application.Info.Title & " - Documento Spostamente Merce tra Magazzini"
            frmDoc.Show()
        End If
    End Sub
    ''' <summary>
    ''' Same gates and steps as NuovoMovCaricoNonFiscale, applied to the unloading document type
    ''' passed in.
    ''' </summary>
    Public Sub NuovoDocScarico_NonFiscale(ByVal frm As Form, ByVal intIDTipoDoc As Integer)
        If verificaPrivilegi(20, intIDUtenteConnesso) = False Then
            Exit Sub
        End If
        If VerificaFormAperto(Form_FattCaricoMagazzino.Name) Then
            MessageBox.Show("Documento già aperto!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim frmDoc As New Form_FattCaricoMagazzino

        frmDoc.Owner = frm
        frmDoc.intTipoDocumento = intIDTipoDoc
        frmDoc.SelezionaTipoDoc()
        frmDoc.NuovoDocumento()
        frmDoc.Show()

    End Sub
    ''' <summary>
    ''' Existing unloading document, gated through the type mapping like ApriMovCaricoNonFiscale.
    ''' </summary>
    Public Sub ApriDocScarico_NonFiscale(ByVal frm As Form, ByVal intIDDoc As Integer, ByVal intIDTipoDoc As Integer)
        Dim frmDoc As New Form_FattCaricoMagazzino
        If VerificaPrivilegiAperturaDocVendita(intIDTipoDoc) = True Then
            frmDoc.Owner = frm
            frmDoc.Registra = False
            frmDoc.intTipoDocumento = intIDTipoDoc
            frmDoc.SelezionaTipoDoc()
            frmDoc.PulisciCampi()
            frmDoc.SQLVIsualizzaDocumento(intIDDoc)
            frmDoc.Show()


        End If
    End Sub

    ''' <summary>
    ''' Default accounts share privilege 27 with the general journal. The dialog is modal and owned
    ''' by the caller.
    ''' </summary>
    Public Sub visContiPredefiniti(ByVal frm As Form)
        If verificaPrivilegi(27, intIDUtenteConnesso) = False Then
            Exit Sub
        End If

        Dim frmContiPred As New frmContiPredefiniti
        frmContiPred.Owner = frm
        frmContiPred.ShowDialog()

    End Sub
End Module
