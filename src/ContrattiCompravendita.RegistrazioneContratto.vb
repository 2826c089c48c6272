Imports ObveVik.ModSQL_ANAGRAFICA
Imports System.Data.SqlClient
Partial Public Class ContrattiCompravendita
    Inherits Form
#Region "REGISTRAZIONE DATI CONTRATTO"

    ''' <summary>
    ''' Turns the contract screen into one row of TabContrattiCompravendita and lets the user fill
    ''' either party from the customer registry. The save handler reads and trims every box, then
    ''' checks four dates (both birth dates, delivery and guarantee expiry) and the two party names,
    ''' stopping at the first bad date. It then runs an INSERT or an UPDATE, chosen by the shared
    ''' Registra flag, and copies the Impegnato and Venduto checkboxes onto the linked vehicle
    ''' record. After a first insert it reads back the new IDContratto into intIDContratto and
    ''' switches the button to "Modifica", so later clicks update that same row. The two selection
    ''' handlers open the name-search dialog, read the chosen registry ID from intElementoSel, clear
    ''' the party's boxes and refill them from SQL_DSAnagrafica.
    ''' </summary>
    Private Sub btnRegistra_Click(sender As Object, e As EventArgs) Handles btnRegistra.Click

        Dim strTipoContratto As String
        ' Kept untrimmed and saved as NumContratto, while the Numerazione below is built from the
        ' trimmed text, so surrounding spaces survive only in NumContratto.
        Dim strNumeroContratto As String = txtNumeroContratto.Text
        Dim strNumerazione As String
        Dim x_NumerazAnno$ = Trim(txtNumerazAnno.Text)
        ' Numerazione is the trimmed number with the trimmed txtNumerazAnno text appended
        ' directly, with no separator: " 15 " and "-B" give "15-B". It is also the number shown in
        ' both confirmation messages.
        strNumerazione = Trim(txtNumeroContratto.Text) & x_NumerazAnno
        ' Implicit string-to-Date conversion with the current culture; text that cannot be parsed
        ' throws here, before any of the validation messages below can appear.
        Dim DataStipula As Date = DataContratto.Text
        ' Going through the short date string drops any time-of-day, so only the calendar day
        ' reaches FormattaDataISO when the parameter is built.
        Dim DataStipulaContr$ = DataStipula.ToShortDateString
        Dim strNomeCompletoAcquirente As String
        Dim strNomeCompletoVenditore As String
        Dim strCodiceFiscaleAcquirente As String
        Dim strCodiceFiscaleVenditore As String
        Dim strPIVAAcquirente As String
        Dim strPIVAVenditore As String
        Dim strCittàNascitaAcquirente As String
        Dim strCittàNascitaVenditore As String
        Dim strDataNascitaAcquirente As String
        Dim strDataNascitaveNDITORE As String
        Dim strLuogoNascita_Venditore As String
        Dim strLuogoNascita_Acquirente As String
        Dim strDocIDVenditore As String
        Dim strDocIDAcquirente As String
        Dim strIndirizzo_Acquirente As String
        Dim strIndirizzo_Venditore As String
        Dim strCittà_Acquirente As String
        Dim strCittà_Venditore As String
        Dim strProvincia_Acq As String
        Dim strProvincia_Ven As String
        Dim strCap_Acquirente As String
        Dim strCap_Venditore As String
        Dim strTelefono_Acquirente As String
        Dim strTelefono_Venditore As String
        Dim strCell_Acquirente As String
        Dim strCell_Venditore As String
        Dim strEmailVenditore As String
        Dim strMailAcquirente As String
        Dim intIDVeicolo As Integer
        Dim strTipoVeicolo As String
        Dim strMarca As String
        Dim strModello As String
        Dim strNumeroTarga As String
        Dim strNumeroTelaio As String
        Dim strNumeroLibrettoCircolazione As String
        Dim strNumeroCertificatoPropriètà As String
        Dim strTipoAlimentazione As String
        Dim strColore As String
        Dim strKmPercorsi As String
        Dim strCilindrata As String
        Dim strDataImmatricolazione As String
        Dim strDataUltimaRevisione As String
        Dim strDataProssimaRevisione As String
        Dim strDataUltimoTagliando As String
        Dim strProvenienzaEstera As String
        Dim strAccessori As String
        Dim strNumProprietariPrec As String
        Dim strStatoConservazione As String
        Dim strModalitaPagamento As String
        Dim decImporto, decCauzione As Decimal
        Dim strForoCedente As String
        Dim strNote As String

        Dim strLuogoStipula As String
        Dim strLuogoConsegna As String
        Dim strDataConsegna As String
        Dim strOraConsegna As String

        strLuogoStipula = Trim(txtLuogoStipulaContratto.Text)
        ' Only the four option buttons set the contract type, and these exact words are what gets
        ' stored in TipoContratto; if none is checked the variable is never assigned.
        If opzContr_Vendita.Checked = True Then
            strTipoContratto = "Vendita"

        ElseIf opzContr_Acquisto.Checked = True Then
            strTipoContratto = "Acquisto"

        ElseIf opzContr_Permuta.Checked = True Then
            strTipoContratto = "Permuta"

        ElseIf opzContr_ContoVendita.Checked = True Then
            strTipoContratto = "Conto vendita"
        End If
        ' Party fields are stored trimmed; empty boxes are saved as empty strings, not NULL.
        strNomeCompletoAcquirente = Trim(txtNominativoAcquirente.Text)
        strNomeCompletoVenditore = Trim(txtNominativoVenditore.Text)
        strCodiceFiscaleAcquirente = Trim(txtCodFiscaleAcquirente.Text)
        strCodiceFiscaleVenditore = Trim(txtCodFiscaleVenditore.Text)
        strPIVAAcquirente = Trim(txtPivaAcquirente.Text)
        strPIVAVenditore = Trim(txtPivaVenditore.Text)
        ' A date box that passes the check but still shows only the empty mask "  /  /" is saved
        ' as an empty string. A failed check shows a message, moves focus to the box and abandons
        ' the save before anything is written.
        If VerificaInserimentoData(txtDataNascitaAcquirente.Text) = True Then ' DATA VALIDA
            If txtDataNascitaAcquirente.Text = "  /  /" Then
                strDataNascitaAcquirente = ""
            Else
                strDataNascitaAcquirente = Trim(txtDataNascitaAcquirente.Text)
            End If
        Else ' DATA NON VALIDA ferma
            MessageBox.Show("Data Nascita acquirente errata", "Errore di inserimento Data", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtDataNascitaAcquirente.Focus() : Exit Sub ' FERMA E RITORNA ALLA CASELLA
        End If

        ' Same rule as the buyer's birth date: empty mask means empty string, and an invalid date
        ' aborts the whole save.
        If VerificaInserimentoData(txtDataNascitaVenditore.Text) = True Then ' DATA VALIDA
            If txtDataNascitaVenditore.Text = "  /  /" Then
                strDataNascitaveNDITORE = ""
            Else
                strDataNascitaveNDITORE = Trim(txtDataNascitaVenditore.Text)
            End If
        Else ' DATA NON VALIDA ferma
            MessageBox.Show("Data Nascita venditore errata", "Errore di inserimento Data", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtDataNascitaVenditore.Focus() : Exit Sub ' FERMA E RITORNA ALLA CASELLA
        End If

        strLuogoNascita_Acquirente = Trim(txtLuogoDiNascitaAcquirente.Text)
        strLuogoNascita_Venditore = Trim(txtLuogoDiNascitaVenditore.Text)
        strDocIDVenditore = Trim(txtDocIdentitàNumVenditore.Text)
        strDocIDAcquirente = Trim(txtDocIdentitàNumAcquirente.Text)
        strIndirizzo_Acquirente = Trim(txtIndirizzoAcquirente.Text)
        strIndirizzo_Venditore = Trim(txtIndirizzoVenditore.Text)
        strCittà_Acquirente = Trim(txtCittàAcquirente.Text)
        strCittà_Venditore = Trim(txtCittàVenditore.Text)
        strProvincia_Acq = Trim(txtPrAcquirente.Text)
        strProvincia_Ven = Trim(txtPrVenditore.Text)
        strCap_Acquirente = Trim(txtCapAcquirente.Text)
        strCap_Venditore = Trim(txtCapVenditore.Text)
        strTelefono_Acquirente = Trim(txtTelefonoAcquirente.Text)
        strTelefono_Venditore = Trim(txtTelefonoVenditore.Text)
        strCell_Acquirente = Trim(txtCellulareAcquirente.Text)
        strCell_Venditore = Trim(txtCellulareVenditore.Text)
        strEmailVenditore = Trim(txtEmailVenditore.Text)
        strMailAcquirente = Trim(txtEmailAcquirente.Text)

        '——— veicolo ———
        If VerificaLunghezzaNulla.Len2(txtIDVeicolo.Text) = 0 Then
            intIDVeicolo = 0
        Else
            ' An empty vehicle ID becomes 0, which later means "no linked vehicle" and skips the
            ' vehicle-record update; non-numeric text makes CInt throw.
            intIDVeicolo = CInt(txtIDVeicolo.Text)
        End If

        ' Vehicle details, including the four vehicle dates, are saved as plain trimmed text with
        ' no date check, unlike the party, delivery and guarantee dates.
        strTipoVeicolo = Trim(cmbTipoVeicolo.Text)
        strMarca = Trim(cmbMarca.Text)
        strModello = Trim(txtModelloAuto.Text)
        strNumeroTarga = Trim(txtTarga.Text)
        strNumeroTelaio = Trim(txtTelaio.Text)
        strNumeroLibrettoCircolazione = Trim(txtNumLibrettoCircolazione.Text)
        strNumeroCertificatoPropriètà = Trim(txtNumCertificatoDiProprietà.Text)

        strTipoAlimentazione = Trim(cmbAlimentazione.Text)
        strColore = Trim(txtColore.Text)
        strKmPercorsi = Trim(txtKMPercorsi.Text)
        strCilindrata = Trim(txtCilindrata.Text)
        strDataImmatricolazione = Trim(txtDataImmatricolazione.Text)
        strDataUltimaRevisione = Trim(txtDataUltimarevisione.Text)
        strDataProssimaRevisione = Trim(txtDataProssimaRevisione.Text)
        strDataUltimoTagliando = Trim(txtDataUltimoTagliando.Text)
        strProvenienzaEstera = Trim(cmbProvenienzaEstera.Text)
        strAccessori = Trim(txtAccessori.Text)
        strNumProprietariPrec = Trim(txtNumProprietariPrecedenti.Text)
        strStatoConservazione = Trim(txtStatoAutomezzo.Text)

        strModalitaPagamento = Trim(txtModalitàPagamento.Text)
        ' Empty amounts become 0; otherwise CDec parses with the current culture, so in a
        ' comma-decimal culture "1.500,50" gives 1500.50 and non-numeric text throws.
        If VerificaLunghezzaNulla.Len2(txtImporto.Text) = 0 Then decImporto = 0 Else decImporto = CDec(txtImporto.Text)
        If VerificaLunghezzaNulla.Len2(txtImportoCauzione.Text) = 0 Then decCauzione = 0 Else decCauzione = CDec(txtImportoCauzione.Text)

        strForoCedente = Trim(txtForoCompetente.Text)
        strNote = Trim(txtNoteGeneriche.Text)
        strLuogoConsegna = Trim(txtLuogoConsegna.Text)

        ' The delivery date follows the same empty-mask and abort rules as the birth dates; the
        ' delivery time beside it is saved unchecked.
        If VerificaInserimentoData(txtDataConsegna.Text) = True Then ' DATA VALIDA
            If txtDataConsegna.Text = "  /  /" Then
                strDataConsegna = ""
            Else
                strDataConsegna = Trim(txtDataConsegna.Text)
            End If
        Else ' DATA NON VALIDA ferma
            MessageBox.Show("Data Consegna errata", "Errore di inserimento Data", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtDataConsegna.Focus() : Exit Sub ' FERMA E RITORNA ALLA CASELLA
        End If
        strOraConsegna = Trim(txtOraConsegna.Text)

        ' Unlike the date checks, the name checks do not stop at the first failure: both run, so
        ' both error labels are updated and the save is refused once, afterwards.
        Dim ContrattoVerificato As Boolean = True

        ' nominativi 
        If Len2(txtNominativoVenditore.Text) = 0 Or txtNominativoVenditore.Text.Length <= 2 Then
            ' A seller name is rejected when empty or of at most two characters of untrimmed text,
            ' so "Al" fails and "Ada" passes.
            lblErrNNominativoVenditore.Visible = True : ContrattoVerificato = False
            txtNominativoVenditore.Focus()
        Else
            lblErrNNominativoVenditore.Visible = False
        End If
        ' Same rule for the buyer. Because this check runs second, focus ends on the buyer box
        ' when both names fail.
        If Len2(txtNominativoAcquirente.Text) = 0 Or txtNominativoAcquirente.Text.Length <= 2 Then
            lblErrNNominativoAcquirente.Visible = True : ContrattoVerificato = False
            txtNominativoAcquirente.Focus()
        Else
            lblErrNNominativoAcquirente.Visible = False
        End If

        ' Garanzia e possibilita prolungarla presso l autofficina 
        Dim strDataScadGaranzia As String
        ' The guarantee-expiry date is checked after the name labels are set but before the name
        ' result is acted on, so an invalid date here aborts first even when a name is also wrong.
        If VerificaInserimentoData(txtDataScadGaranzia.Text) = True Then ' DATA VALIDA
            If txtDataScadGaranzia.Text = "  /  /" Then
                strDataScadGaranzia = ""
            Else
                strDataScadGaranzia = Trim(txtDataScadGaranzia.Text)
            End If
        Else ' DATA NON VALIDA ferma
            MessageBox.Show("Data scadenza garanzia errata", "Errore di inserimento Data", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtDataScadGaranzia.Focus() : Exit Sub ' FERMA E RITORNA ALLA CASELLA
        End If

        Dim blnInGaranzia As Boolean = chkInGaranzia.Checked
        Dim bProlunga As Boolean = chkProlungaGaranzia.Checked

        ' Only reached with all dates valid; a name failure stops here, before the wait cursor or
        ' any database work.
        If ContrattoVerificato = False Then
            MessageBox.Show("ATTENZIONE: Completare correttamente i campi prima di proseguire.",
            "Campi incompleti", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' The wait cursor and the Attendere form are reset in both the success and the exception
        ' branch of the Try below.
        Cursor = Cursors.WaitCursor
        My.Forms.Attendere.Show()

        Dim sSQL$
        ' Registra selects the statement: True inserts a new contract, False updates the row
        ' identified by intIDContratto. Both statements use the same parameter names, so a new
        ' column has to be added to the INSERT column list, its VALUES list, the UPDATE SET list
        ' and the parameter block.
        If Registra = True Then
            sSQL$ = "INSERT INTO TabContrattiCompravendita " &
" ([NumContratto],[Numerazione],[DataStipulaContratto],[LuogoStipula],[TipoContratto] " &
",[NominativoAcquirente],[NominativoVenditore],[CodFiscaleAcquirente],[CodFiscaleVenditore],[PivaAcquirente]," &
"[PivaVenditore],[DataNascitaAcquirente],[DataNascitaVenditore],[LuogoNascitaAcquirente] " &
",[LuogoNascitaVenditore],[TipoENumDocIDentitàVenditore],[TipoENumDocIDentitàAcquirente],[IndirizzoAcquirente],[IndirizzoVenditore],[CittàAcquirente],[CittàVenditore] " &
",[ProvinciaAcquirente],[ProvinciaVenditore],[CapAcquirente],[CapVenditore],[TelefonoAcquirente],[TelefonoVenditore],[CellulareAcquirente],[CellulareVenditore],[EmailVenditore] " &
",[EmailAcquirente],[IDVeicolo],[Venduto],[Impegnato],[TipoVeicolo],[Marca],[ModelloAutomezzo],[NumTarga],[NumTelaio],[NumLIbrettoCircolazione],[NumCertificatoProprietà],[Alimentazione],[Colore],[KmPercorsi] " &
",[Cilindrata],[DataImmatricolazione],[DataUltimaRevisione],[DataProssimaRevisione],[DataUltimoTagliando],[ProvenienzaEstera],[Accessori],[NumProprietariPrecedenti],[StatoConservazioneAutomezzo] , " &
"[ModalitàPagamento],[Prezzo],[ImportoCauzione],[ForoDiCompetenza],[Annotazioni] " &
",[LuogoConsegna],[DataConsegna],[OraConsegna], [InGaranzia], [DataScadenzaGaranzia] " &
",[ProlungaGaranzia]) " &
"VALUES(@NumContratto,@Numerazione,@DataStipulaContratto,@LuogoStipula,@TipoContratto " &
",@NominativoAcquirente,@NominativoVenditore,@CodFiscaleAcquirente,@CodFiscaleVenditore,@PivaAcquirente, " &
"@PivaVenditore,@DataNascitaAcquirente,@DataNascitaVenditore,@LuogoNascitaAcquirente " &
",@LuogoNascitaVenditore,@TipoENumDocIDentitàVenditore,@TipoENumDocIDentitàAcquirente,@IndirizzoAcquirente,@IndirizzoVenditore,@CittàAcquirente,@CittàVenditore " &
",@ProvinciaAcquirente,@ProvinciaVenditore,@CapAcquirente,@CapVenditore,@TelefonoAcquirente,@TelefonoVenditore,@CellulareAcquirente,@CellulareVenditore,@EmailVenditore " &
",@EmailAcquirente,@IDVeicolo,@Venduto, @Impegnato,@TipoVeicolo,@Marca,@ModelloAutomezzo,@NumTarga,@NumTelaio,@NumLIbrettoCircolazione,@NumCertificatoProprietà,@Alimentazione,@Colore,@KmPercorsi " &
",@Cilindrata,@DataImmatricolazione,@DataUltimaRevisione,@DataProssimaRevisione,@DataUltimoTagliando,@ProvenienzaEstera,@Accessori,@NumProprietariPrecedenti,@StatoConservazioneAutomezzo , " &
"@ModalitàPagamento,@Prezzo,@ImportoCauzione,@ForoDiCompetenza,@Annotazioni " &
",@LuogoConsegna,@DataConsegna,@OraConsegna, @InGaranzia, @DataScadenzaGaranzia, " &
"@ProlungaGaranzia); " &
"SELECT CAST(SCOPE_IDENTITY() AS int)"

        Else
            ' The UPDATE writes every column, so the whole row is overwritten with the current
            ' form contents, including empty strings for empty boxes.
            sSQL$ = " UPDATE TabContrattiCompravendita SET " &
            "[NumContratto] = @NumContratto ," &
            "[Numerazione] = @Numerazione ," &
            "[DataStipulaContratto] = @DataStipulaContratto ," &
            "[LuogoStipula] = @LuogoStipula ," &
            "[TipoContratto] = @TipoContratto ," &
            "[NominativoAcquirente] = @NominativoAcquirente ," &
            "[NominativoVenditore] = @NominativoVenditore ," &
            "[CodFiscaleAcquirente] = @CodFiscaleAcquirente ," &
            "[CodFiscaleVenditore] = @CodFiscaleVenditore ," &
            "[PivaAcquirente] = @PivaAcquirente ," &
            "[PivaVenditore] = @PivaVenditore ," &
            "[DataNascitaAcquirente] = @DataNascitaAcquirente ," &
            "[DataNascitaVenditore] = @DataNascitaVenditore ," &
            "[LuogoNascitaAcquirente] = @LuogoNascitaAcquirente ," &
            "[LuogoNascitaVenditore] = @LuogoNascitaVenditore ," &
            "[TipoENumDocIDentitàVenditore] = @TipoENumDocIDentitàVenditore ," &
            "[TipoENumDocIDentitàAcquirente] = @TipoENumDocIDentitàAcquirente ," &
            "[IndirizzoAcquirente] = @IndirizzoAcquirente ," &
            "[IndirizzoVenditore] = @IndirizzoVenditore ," &
            "[CittàAcquirente] = @CittàAcquirente ," &
            "[CittàVenditore] = @CittàVenditore ," &
            "[ProvinciaAcquirente] = @ProvinciaAcquirente ," &
            "[ProvinciaVenditore] = @ProvinciaVenditore ," &
            "[CapAcquirente] = @CapAcquirente ," &
            "[CapVenditore] = @CapVenditore ," &
            "[TelefonoAcquirente] = @TelefonoAcquirente ," &
            "[TelefonoVenditore] = @TelefonoVenditore ," &
            "[CellulareAcquirente] = @CellulareAcquirente ," &
            "[CellulareVenditore] = @CellulareVenditore ," &
            "[EmailVenditore] = @EmailVenditore ," &
            "[EmailAcquirente] = @EmailAcquirente ," &
            "[IDVeicolo] = @IDVeicolo ," &
            "[Venduto] = @Venduto ," &
            "[Impegnato] = @Impegnato ," &
            "[TipoVeicolo] = @TipoVeicolo ," &
            "[Marca] = @Marca ," &
            "[ModelloAutomezzo] = @ModelloAutomezzo ," &
            "[NumTarga] = @NumTarga ," &
            "[NumTelaio] = @NumTelaio ," &
            "[NumLIbrettoCircolazione] = @NumLIbrettoCircolazione ," &
            "[NumCertificatoProprietà] = @NumCertificatoProprietà ," &
            "[Alimentazione] = @Alimentazione ," &
            "[Colore] = @Colore ," &
            "[KmPercorsi] = @KmPercorsi ," &
            "[Cilindrata] = @Cilindrata ," &
            "[DataImmatricolazione] = @DataImmatricolazione ," &
            "[DataUltimaRevisione] = @DataUltimaRevisione ," &
            "[DataProssimaRevisione] = @DataProssimaRevisione ," &
            "[DataUltimoTagliando] = @DataUltimoTagliando ," &
            "[ProvenienzaEstera] = @ProvenienzaEstera ," &
            "[Accessori] = @Accessori ," &
            "[NumProprietariPrecedenti] = @NumProprietariPrecedenti ," &
            "[StatoConservazioneAutomezzo] = @StatoConservazioneAutomezzo ," &
            "[ModalitàPagamento] = @ModalitàPagamento ," &
            "[Prezzo] = @Prezzo ," &
            "[ImportoCauzione] = @ImportoCauzione ," &
            "[ForoDiCompetenza] = @ForoDiCompetenza ," &
            "[Annotazioni] = @Annotazioni ," &
            "[LuogoConsegna] = @LuogoConsegna ," &
            "[DataConsegna] = @DataConsegna ," &
            "[OraConsegna] = @OraConsegna ," &
            "[InGaranzia] = @InGaranzia ," &
            "[DataScadenzaGaranzia] = @DataScadenzaGaranzia ," &
            "[ProlungaGaranzia] = @ProlungaGaranzia WHERE IDContratto =' " & intIDContratto & "'"
        End If

        ' The Using block disposes the connection even if an exception escapes; the command itself
        ' is not in a Using.
        Using connection As New SqlConnection(strConnServer())
            Dim command As New SqlCommand(sSQL$, connection)

            ' Every @name in the statement needs exactly one AddWithValue here. AddWithValue
            ' infers the SQL type from the .NET value, so strings go as nvarchar, Booleans as bit
            ' and Decimals as decimal.
            command.Parameters.AddWithValue("@NumContratto", strNumeroContratto)
            command.Parameters.AddWithValue("@Numerazione", strNumerazione)
            ' The stipulation date is the only date here that is typed as a date on the way
            ' through FormattaDataISO; the other dates are sent as the text the user typed.
            command.Parameters.AddWithValue("@DataStipulaContratto", FormattaDataISO(CDate(DataStipulaContr$)))
            command.Parameters.AddWithValue("@LuogoStipula", strLuogoStipula).ToString()
            command.Parameters.AddWithValue("@TipoContratto", strTipoContratto)
            command.Parameters.AddWithValue("@NominativoAcquirente", strNomeCompletoAcquirente)
            command.Parameters.AddWithValue("@NominativoVenditore", strNomeCompletoVenditore)
            command.Parameters.AddWithValue("@CodFiscaleAcquirente", strCodiceFiscaleAcquirente)
            command.Parameters.AddWithValue("@CodFiscaleVenditore", strCodiceFiscaleVenditore)
            command.Parameters.AddWithValue("@PivaAcquirente", strPIVAAcquirente)
            command.Parameters.AddWithValue("@PivaVenditore", strPIVAVenditore)
            ' Birth dates travel as strings, empty when the mask was empty, so the column type
            ' decides how the text is interpreted.
            command.Parameters.AddWithValue("@DataNascitaAcquirente", strDataNascitaAcquirente)
            command.Parameters.AddWithValue("@DataNascitaVenditore", strDataNascitaveNDITORE)
            command.Parameters.AddWithValue("@LuogoNascitaAcquirente", strLuogoNascita_Acquirente)
            command.Parameters.AddWithValue("@LuogoNascitaVenditore", strLuogoNascita_Venditore)
            command.Parameters.AddWithValue("@TipoENumDocIDentitàVenditore", strDocIDVenditore)
            command.Parameters.AddWithValue("@TipoENumDocIDentitàAcquirente", strDocIDAcquirente)
            command.Parameters.AddWithValue("@IndirizzoAcquirente", strIndirizzo_Acquirente)
            command.Parameters.AddWithValue("@IndirizzoVenditore", strIndirizzo_Venditore)
            command.Parameters.AddWithValue("@CittàAcquirente", strCittà_Acquirente)
            command.Parameters.AddWithValue("@CittàVenditore", strCittà_Venditore)
            command.Parameters.AddWithValue("@ProvinciaAcquirente", strProvincia_Acq)
            command.Parameters.AddWithValue("@ProvinciaVenditore", strProvincia_Ven)
            command.Parameters.AddWithValue("@CapAcquirente", strCap_Acquirente)
            command.Parameters.AddWithValue("@CapVenditore", strCap_Venditore)
            command.Parameters.AddWithValue("@TelefonoAcquirente", strTelefono_Acquirente)
            command.Parameters.AddWithValue("@TelefonoVenditore", strTelefono_Venditore)
            command.Parameters.AddWithValue("@CellulareAcquirente", strCell_Acquirente)
            command.Parameters.AddWithValue("@CellulareVenditore", strCell_Venditore)
            command.Parameters.AddWithValue("@EmailVenditore", strEmailVenditore)
            command.Parameters.AddWithValue("@EmailAcquirente", strMailAcquirente)
            ' 0 is sent when no vehicle is linked.
            command.Parameters.AddWithValue("@IDVeicolo", intIDVeicolo)
            ' The contract row records the same Venduto and Impegnato flags that are copied to the
            ' vehicle record below.
            command.Parameters.AddWithValue("@Venduto", chkVenduto.Checked)
            command.Parameters.AddWithValue("@Impegnato", chkImpegnato.Checked)
            command.Parameters.AddWithValue("@TipoVeicolo", strTipoVeicolo)
            command.Parameters.AddWithValue("@Marca", strMarca)
            command.Parameters.AddWithValue("@ModelloAutomezzo", strModello)
            command.Parameters.AddWithValue("@NumTarga", strNumeroTarga)
            command.Parameters.AddWithValue("@NumTelaio", strNumeroTelaio)
            command.Parameters.AddWithValue("@NumLIbrettoCircolazione", strNumeroLibrettoCircolazione)
            command.Parameters.AddWithValue("@NumCertificatoProprietà", strNumeroCertificatoPropriètà)
            command.Parameters.AddWithValue("@Alimentazione", strTipoAlimentazione)
            command.Parameters.AddWithValue("@Colore", strColore)
            command.Parameters.AddWithValue("@KmPercorsi", strKmPercorsi)
            command.Parameters.AddWithValue("@Cilindrata", strCilindrata)
            command.Parameters.AddWithValue("@DataImmatricolazione", strDataImmatricolazione)
            command.Parameters.AddWithValue("@DataUltimaRevisione", strDataUltimaRevisione)
            command.Parameters.AddWithValue("@DataProssimaRevisione", strDataProssimaRevisione)
            command.Parameters.AddWithValue("@DataUltimoTagliando", strDataUltimoTagliando)
            command.Parameters.AddWithValue("@ProvenienzaEstera", strProvenienzaEstera)
            command.Parameters.AddWithValue("@Accessori", strAccessori)
            command.Parameters.AddWithValue("@NumProprietariPrecedenti", strNumProprietariPrec)
            command.Parameters.AddWithValue("@StatoConservazioneAutomezzo", strStatoConservazione)
            command.Parameters.AddWithValue("@ModalitàPagamento", strModalitaPagamento)
            ' Price and deposit are sent as Decimal, 0 when their boxes were empty.
            command.Parameters.AddWithValue("@Prezzo", decImporto)
            command.Parameters.AddWithValue("@ImportoCauzione", decCauzione)
            command.Parameters.AddWithValue("@ForoDiCompetenza", strForoCedente)
            command.Parameters.AddWithValue("@Annotazioni", strNote)
            command.Parameters.AddWithValue("@LuogoConsegna", strLuogoConsegna)
            command.Parameters.AddWithValue("@DataConsegna", strDataConsegna)
            command.Parameters.AddWithValue("@OraConsegna", strOraConsegna)
            command.Parameters.AddWithValue("@InGaranzia", blnInGaranzia)
            command.Parameters.AddWithValue("@DataScadenzaGaranzia", strDataScadGaranzia)
            command.Parameters.AddWithValue("@ProlungaGaranzia", bProlunga)
            ' Opening the connection, running the contract statement and the vehicle update are
            ' inside the Try; a failure shows the exception text, restores the cursor and stops.
            Try
                connection.Open()
                If Registra = True Then
                    intIDContratto = CInt(command.ExecuteScalar()) 'recupera l'id appena inserito
                Else
                    command.ExecuteNonQuery()
                End If
                connection.Close()
                ' Runs only when a vehicle ID is present, keeping the vehicle record's committed and
                ' sold flags in step with the contract checkboxes.
                If intIDVeicolo <> 0 Then
                    Dim bolImpegnato As Boolean = chkImpegnato.Checked
                    Dim bolVenduto As Boolean = chkVenduto.Checked
                    ' The Booleans are concatenated as text, so the statement carries 'True' or
                    ' 'False' in quotes and the vehicle row is matched by IDVeicoloCliente.
                    cl._sql_comando("UPDATE TabVeicoli_SchedaCliente SET Impegnato = '" & bolImpegnato & "' , Venduto = '" & bolVenduto & "' WHERE IDVeicoloCliente ='" & intIDVeicolo & "'")
                End If
                Cursor = Cursors.Default
                My.Forms.Attendere.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Cursor = Cursors.Default
                My.Forms.Attendere.Close()
                Exit Sub
            End Try
        End Using
        ' Registra still holds the mode chosen at the start of the save, so this branch matches
        ' the statement that was run.
        If Registra = True Then
            ' intIDContratto already holds the ID returned by the INSERT, which the UPDATE's
            ' WHERE clause uses on later saves.
            ' The new ID is shown in txtIDContratto through an implicit Integer-to-String
            ' conversion.
            txtIDContratto.Text = intIDContratto
            ' Setting Registra to False and relabelling the button means the next click on the
            ' same form runs the UPDATE instead of inserting a duplicate.
            MessageBox.Show("Il documento è stato registrato con il numero: " & strNumerazione) : Registra = False : btnRegistra.Text = "Modifica" : Exit Sub
        Else
            ' An update leaves the form in modify mode, so repeated saves keep updating the same
            ' contract.
            MessageBox.Show("Il documento N° " & strNumerazione & " è stato modificato correttamente! ") : Registra = False : btnRegistra.Text = "Modifica" : Exit Sub
        End If

    End Sub

#End Region

#Region "SELEZIONE VENDITORE E VEICOLO"
    Private Sub btnSelVenditore_Click(sender As Object, e As EventArgs) Handles btnSelVenditore.Click
        ' Reset before opening the dialog so a value left over from an earlier selection cannot be
        ' reused; the check after the dialog treats an empty or zero value as "nothing chosen".
        intElementoSel = Nothing
        Dim RicercaNominativo As New Form_RicercaNominativi
        RicercaNominativo.Visualizza(Me, 0, 0)
        ' ShowDialog blocks until the search form closes; only then is intElementoSel read.
        RicercaNominativo.ShowDialog()
        If intElementoSel = Nothing Or intElementoSel = 0 Then Exit Sub
        ' Clearing first means boxes the registry does not supply end up empty rather than keeping
        ' the previous seller's values.
        PulisciDatiVENDITORE_VEICOLO()
        ' The registry query takes an extra filter clause beginning with AND; here it limits rows
        ' to the selected IDAnagrafica.
        Dim DS As DataSet = SQL_DSAnagrafica("AND IDAnagrafica ='" & intElementoSel & "'")

        ' One row is expected per ID; if several came back the last would win, and with none the
        ' boxes stay cleared.
        For I = 0 To DS.Tables(0).Rows.Count - 1
            ' DescrizioneNominativo is trimmed; the other columns are copied as returned, with
            ' DBNull turning into an empty string through ToString or Convert.ToString.
            txtNominativoVenditore.Text = Trim(DS.Tables(0).Rows(I)("DescrizioneNominativo"))
            ' The birth date lands in the masked box as the column's text and is checked again by
            ' VerificaInserimentoData only when the contract is saved.
            txtDataNascitaVenditore.Text = (DS.Tables(0).Rows(I)("DataDiNascita").ToString)
            txtLuogoDiNascitaVenditore.Text = (DS.Tables(0).Rows(I)("ComuneNascita").ToString)
            txtCodFiscaleVenditore.Text = Convert.ToString(DS.Tables(0).Rows(I)("CodiceFiscale")).ToString
            txtPivaVenditore.Text = Convert.ToString(DS.Tables(0).Rows(I)("Piva")).ToString
            txtIndirizzoVenditore.Text = (DS.Tables(0).Rows(I)("Indirizzo").ToString)
            txtCittàVenditore.Text = (DS.Tables(0).Rows(I)("Città").ToString)
            txtCapVenditore.Text = (DS.Tables(0).Rows(I)("Cap").ToString)
            txtPrVenditore.Text = (DS.Tables(0).Rows(I)("Provincia").ToString)
            txtTelefonoVenditore.Text = DS.Tables(0).Rows(I)("Telefono").ToString
            txtCellulareVenditore.Text = DS.Tables(0).Rows(I)("Cellulare").ToString
            txtEmailVenditore.Text = DS.Tables(0).Rows(I)("Email").ToString
        Next
    End Sub
    ''' <summary>
    ''' Resets only the seller's personal and contact boxes; vehicle controls keep their values.
    ''' </summary>
    Public Sub PulisciDatiVENDITORE_VEICOLO()
        txtNominativoVenditore.Text = Nothing
        txtDataNascitaVenditore.Text = ""
        txtLuogoDiNascitaVenditore.Text = Nothing
        txtCodFiscaleVenditore.Text = Nothing
        txtPivaVenditore.Text = Nothing
        ' The identity-document box is cleared here but never refilled from the registry, so after
        ' a selection it is always empty and must be typed.
        txtDocIdentitàNumVenditore.Text = Nothing
        txtIndirizzoVenditore.Text = Nothing
        txtCittàVenditore.Text = Nothing
        txtPrVenditore.Text = Nothing
        txtCapVenditore.Text = Nothing
        txtTelefonoVenditore.Text = Nothing
        txtCellulareVenditore.Text = Nothing
        txtEmailVenditore.Text = Nothing

    End Sub
#End Region

#Region "SELEZIONE ACQUIRENTE"
    ''' <summary>
    ''' Mirror of the seller selection, filling the buyer boxes from the same registry query and
    ''' search dialog.
    ''' </summary>
    Private Sub btnSelAcquirente_Click(sender As Object, e As EventArgs) Handles btnSelAcquirente.Click
        intElementoSel = Nothing
        Dim RicercaNominativo As New Form_RicercaNominativi
        RicercaNominativo.Visualizza(Me, 0, 0)
        RicercaNominativo.ShowDialog()
        ' Leaves the buyer boxes untouched when the dialog closes without a choice.
        If intElementoSel = Nothing Or intElementoSel = 0 Then Exit Sub
        ' Runs PulisciDatiAcquirente_VEICOLO before the refill, in the same position as the seller
        ' handler's clearing routine.
        PulisciDatiAcquirente_VEICOLO()
        Dim DS As DataSet = SQL_DSAnagrafica("AND IDAnagrafica ='" & intElementoSel & "'")

        ' Same mapping as for the seller: one registry row per selected ID, last row wins, and
        ' DBNull columns become empty text.
        For i = 0 To DS.Tables(0).Rows.Count - 1
            txtNominativoAcquirente.Text = Trim(DS.Tables(0).Rows(i)("DescrizioneNominativo"))
            txtDataNascitaAcquirente.Text = (DS.Tables(0).Rows(i)("DataDiNascita").ToString)
            txtLuogoDiNascitaAcquirente.Text = (DS.Tables(0).Rows(i)("ComuneNascita").ToString)
            txtCodFiscaleAcquirente.Text = Convert.ToString(DS.Tables(0).Rows(i)("CodiceFiscale")).ToString
            txtPivaAcquirente.Text = Convert.ToString(DS.Tables(0).Rows(i)("Piva")).ToString
            txtIndirizzoAcquirente.Text = (DS.Tables(0).Rows(i)("Indirizzo").ToString)
            txtCittàAcquirente.Text = (DS.Tables(0).Rows(i)("Città").ToString)
            txtCapAcquirente.Text = (DS.Tables(0).Rows(i)("Cap").ToString)
            txtPrAcquirente.Text = (DS.Tables(0).Rows(i)("Provincia").ToString)
            txtTelefonoAcquirente.Text = DS.Tables(0).Rows(i)("Telefono").ToString
            txtCellulareAcquirente.Text = DS.Tables(0).Rows(i)("Cellulare").ToString
            txtEmailAcquirente.Text = DS.Tables(0).Rows(i)("Email").ToString
        Next
    End Sub
#End Region

End Class
