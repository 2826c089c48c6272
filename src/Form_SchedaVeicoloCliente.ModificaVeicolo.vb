Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.IO
Imports ClosedXML.Excel
Imports ObveVik.VariabiliGlobali
Imports Microsoft.Reporting.WinForms
Partial Public Class Form_SchedaVeicoloCliente
    Inherits Form

    ''' <summary>
    ''' Saves a customer vehicle's sheet, stores or clears its photo, filters the vehicle list and
    ''' opens a new repair job. Modifica reads every field from the form controls and rewrites the
    ''' matching TabVeicoli_SchedaCliente row. It writes either through a parameterized UPDATE or
    ''' through myServiceEvraLix, chosen by bitModalitàWeb, and then refreshes whichever list form
    ''' owns the sheet. The photo handlers always use direct SQL on the Foto column and reload the
    ''' picture through CaricaImgDalDB. FiltraRecord rebuilds the vehicle grid from the filter boxes
    ''' and, when DocVeicolo is checked, the document grid; the plate and chassis boxes call it
    ''' while bitAvviaFiltro is True. Saving, photo and new-job actions all depend on txtIDVeicolo
    ''' holding the ID of an already saved vehicle.
    ''' </summary>
    Sub Modifica()
        Dim intIDVeicolo As Integer
        Dim cod_tariffa, cod_modello, cod_trasm, anno As String
        Dim colore_tetto As String
        ' The record key comes only from txtIDVeicolo; when it converts to 0 there is no saved
        ' vehicle to update, so the method returns before touching the database or the web
        ' service.
        intIDVeicolo = DbInteger(txtIDVeicolo.Text)
        If intIDVeicolo = 0 Then Exit Sub

        ' The three masses are converted once here and shared by both branches, so the SQL UPDATE
        ' and the web-service call always send the same decimal values.
        Dim MassaComplessiva, Tara, MassaRimorchiabile As Decimal

        MassaComplessiva = DbDecimal(txtMassaComplessiva.Text)
        Tara = DbDecimal(txtTara.Text)
        MassaRimorchiabile = DbDecimal(txtMassaRimorchiabile.Text)
        ' These five codes are read as raw text without Trim, unlike most other fields, and reach
        ' both branches unchanged.
        cod_tariffa = cmbCodTariffa.Text
        cod_modello = txtCodModello.Text
        cod_trasm = txtCodTrasmissione.Text
        anno = txtAnno.Text
        colore_tetto = txtColoreTetto.Text

        Try

            ' bitModalitàWeb selects the write path: False sends a parameterized UPDATE straight
            ' to SQL Server, True passes the same values positionally to myServiceEvraLix.
            If bitModalitàWeb = False Then
                Dim str As String
                Dim cmd As SqlCommand
                Dim rowsAffected As Integer

                ' Every listed column is rewritten on each save, so a field left blank on the form
                ' replaces the stored value with an empty string; Foto is not in the list, so the
                ' photo changes only through SalvaImmagineInDB and btnDelImage_Click.
                str = "UPDATE TabVeicoli_SchedaCliente SET " &
                    "[IDCliente] = @IDCliente ," &
                    "[Cognome] = @Cognome ," &
                    "[NominativoProprietario] = @NominativoProprietario ," &
                    "[Marca] = @Marca ," &
                    "[ModelloAutomezzo] = @ModelloAutomezzo ," &
                    "[TipoVeicolo] = @TipoVeicolo ," &
                    "[Alimentazione] = @Alimentazione ," &
                    "[Targa] = @Targa ," &
                    "[Telaio] = @Telaio ," &
                    "[KmPercorsi] = @KmPercorsi ," &
                    "[KmLitro] = @KmLitro ," &
                    "[Colore] = @Colore ," &
                    "[DataAcquisto] = @DataAcquisto ," &
                    "[Cilindrata] = @Cilindrata ," &
                    "[Immatricolazione] = @Immatricolazione ," &
                    "[PrezzoAcquisto] = @PrezzoAcquisto ," &
                    "[Note] = @Note ," &
                    "[Kilowatt] = @Kilowatt ," &
                    "[Tipomotore] = @Tipomotore ," &
                    "[CFront1] = @CFront1 ," &
                    "[CFront2] = @CFront2 ," &
                    "[CFront3] = @CFront3 ," &
                    "[CFront4] = @CFront4 ," &
                    "[CFront5] = @CFront5 ," &
                    "[CBack1] = @CBack1 ," &
                    "[CBack2] = @CBack2 ," &
                    "[CBack3] = @CBack3 ," &
                    "[CBack4] = @CBack4 ," &
                    "[CBack5] = @CBack5 ," &
                    "[CLeft1] = @CLeft1 ," &
                    "[CLeft2] = @CLeft2 ," &
                    "[CLeft3] = @CLeft3 ," &
                    "[CLeft4] = @CLeft4 ," &
                    "[CLeft5] = @CLeft5 ," &
                    "[CLeft6] = @CLeft6 ," &
                    "[CRight1] = @CRight1 ," &
                    "[CRight2] = @CRight2 ," &
                    "[CRight3] = @CRight3 ," &
                    "[CRight4] = @CRight4 ," &
                    "[CRight5] = @CRight5 ," &
                    "[CRight6] = @CRight6 ," &
                    "[InVendita] = @InVendita ," &
                    "[Impegnato] = @Impegnato ," &
                    "[Venduto] = @Venduto ," &
                    "[NumLIbrettoCircolazione] = @NumLIbrettoCircolazione ," &
                    "[NumCertificatoProprietà] = @NumCertificatoProprietà ," &
                    "[PrezzoVendita] = @PrezzoVendita ," &
                    "[MassaComplPienoCarico] = @MassaComplPienoCarico ," &
                    "[MassaTara] = @MassaTara ," &
                    "[MassaRimorchiabile] = @MassaRimorchiabile ," &
                    "[OmologGancioTraino] = @OmologGancioTraino ," &
                    "[OmologGas] = @OmologGas ," &
                    "[Assi] = @Assi ," &
                    "[Cavalli] = @Cavalli ," &
                    "[Valvole] = @Valvole ," &
                    "[Pneumatici] = @Pneumatici ," &
                    "[CodTariffa] = @CodTariffa ," &
                    "[CodModello] = @CodModello ," &
                    "[CodTrasmissione] = @CodTrasmissione ," &
                    "[Anno] = @Anno ," &
                    "[ColoreTetto] = @ColoreTetto " &
                    " WHERE IDVeicoloCliente = @IDVeicoloCliente"
                ' Connessione e comando
                Using cn As New SqlConnection(strConnServer())
                    cmd = New SqlCommand(str, cn)
                    ' Only the key gets an explicit SqlDbType; the other parameters take their
                    ' type from the .NET value, so text boxes are sent as strings and check boxes
                    ' as bit values.
                    cmd.Parameters.Add("@IDVeicoloCliente", SqlDbType.Int).Value = intIDVeicolo
                    cmd.Parameters.AddWithValue("@IDCliente", DbInteger(txtIDAnagrafica.Text))
                    cmd.Parameters.AddWithValue("@Cognome", Trim(txtNomInModifica.Text))
                    cmd.Parameters.AddWithValue("@NominativoProprietario", Trim(txtProprietario.Text))
                    cmd.Parameters.AddWithValue("@Marca", Trim(cmbMarca.Text))
                    cmd.Parameters.AddWithValue("@ModelloAutomezzo", Trim(txtModelloAuto.Text))
                    cmd.Parameters.AddWithValue("@TipoVeicolo", cmbTipoVeicolo.Text)
                    cmd.Parameters.AddWithValue("@Alimentazione", Trim(txtAlimentazione.Text))
                    cmd.Parameters.AddWithValue("@Targa", Trim(txtTarga.Text))
                    cmd.Parameters.AddWithValue("@Telaio", Trim(txtTelaio.Text))
                    cmd.Parameters.AddWithValue("@KmPercorsi", Trim(txtKMPercorsi.Text))
                    cmd.Parameters.AddWithValue("@KmLitro", Trim(txtKmLitro.Text))
                    cmd.Parameters.AddWithValue("@Colore", Trim(txtColore.Text))
                    ' Both dates pass through DataPerDescrizione before storage, and the web
                    ' branch uses the same conversion, so both paths send dates in the same form.
                    cmd.Parameters.AddWithValue("@DataAcquisto", DataPerDescrizione(txtDataAcquisto.Text))
                    cmd.Parameters.AddWithValue("@Cilindrata", Trim(txtCilindrata.Text))
                    cmd.Parameters.AddWithValue("@Immatricolazione", DataPerDescrizione(txtImmatricolazione.Text))
                    cmd.Parameters.AddWithValue("@Kilowatt", Trim(txtKilowatt.Text))
                    cmd.Parameters.AddWithValue("@Tipomotore", Trim(txtTipomotore.Text))
                    ' An empty purchase price is stored as 0 and the text box is rewritten with
                    ' the N format, two decimals under most cultures (for example 0,00 with
                    ' Italian settings), so the form matches what was saved.
                    If Len2(txtPrezzoAcquisto.Text) = 0 Then
                        cmd.Parameters.AddWithValue("@PrezzoAcquisto", 0)
                        txtPrezzoAcquisto.Text = String.Format("{0:N}", 0)
                    Else
                        cmd.Parameters.AddWithValue("@PrezzoAcquisto", DbDecimal(txtPrezzoAcquisto.Text))
                    End If
                    cmd.Parameters.AddWithValue("@Note", Trim(txtNote.Text))
                    cmd.Parameters.AddWithValue("@CFront1", Trim(txtAvanti_1.Text))
                    cmd.Parameters.AddWithValue("@CFront2", Trim(txtAvanti_2.Text))
                    cmd.Parameters.AddWithValue("@CFront3", Trim(txtAvanti_3.Text))
                    cmd.Parameters.AddWithValue("@CFront4", Trim(txtAvanti_4.Text))
                    cmd.Parameters.AddWithValue("@CFront5", Trim(txtAvanti_5.Text))
                    cmd.Parameters.AddWithValue("@CBack1", Trim(txtIndietro_1.Text))
                    cmd.Parameters.AddWithValue("@CBack2", Trim(txtIndietro_2.Text))
                    cmd.Parameters.AddWithValue("@CBack3", Trim(txtIndietro_3.Text))
                    cmd.Parameters.AddWithValue("@CBack4", Trim(txtIndietro_4.Text))
                    cmd.Parameters.AddWithValue("@CBack5", Trim(txtIndietro_5.Text))
                    cmd.Parameters.AddWithValue("@CLeft1", Trim(txtLatoGuida_1.Text))
                    cmd.Parameters.AddWithValue("@CLeft2", Trim(txtLatoGuida_2.Text))
                    cmd.Parameters.AddWithValue("@CLeft3", Trim(txtLatoGuida_3.Text))
                    cmd.Parameters.AddWithValue("@CLeft4", Trim(txtLatoGuida_4.Text))
                    cmd.Parameters.AddWithValue("@CLeft5", Trim(txtLatoGuida_5.Text))
                    cmd.Parameters.AddWithValue("@CLeft6", Trim(txtLatoGuida_6.Text))
                    cmd.Parameters.AddWithValue("@CRight1", Trim(txtLatoPasseggero_1.Text))
                    cmd.Parameters.AddWithValue("@CRight2", Trim(txtLatoPasseggero_2.Text))
                    cmd.Parameters.AddWithValue("@CRight3", Trim(txtLatoPasseggero_3.Text))
                    cmd.Parameters.AddWithValue("@CRight4", Trim(txtLatoPasseggero_4.Text))
                    cmd.Parameters.AddWithValue("@CRight5", Trim(txtLatoPasseggero_5.Text))
                    cmd.Parameters.AddWithValue("@CRight6", Trim(txtLatoPasseggero_6.Text))
                    cmd.Parameters.AddWithValue("@InVendita", chkInVendita.Checked)
                    cmd.Parameters.AddWithValue("@Impegnato", chkImpegnato.Checked)
                    cmd.Parameters.AddWithValue("@Venduto", chkVenduto.Checked)
                    cmd.Parameters.AddWithValue("@NumLIbrettoCircolazione", Trim(txtNumLibrettoCircolazione.Text))
                    cmd.Parameters.AddWithValue("@NumCertificatoProprietà", Trim(txtNumCertificatoDiProprietà.Text))
                    ' Same rule as the purchase price: empty text saves 0 and the box then shows
                    ' the formatted zero.
                    If Len2(txtPrezzoVendita.Text) = 0 Then
                        cmd.Parameters.AddWithValue("@PrezzoVendita", 0)
                        txtPrezzoVendita.Text = String.Format("{0:N}", 0)
                    Else
                        cmd.Parameters.AddWithValue("@PrezzoVendita", DbDecimal(txtPrezzoVendita.Text))
                    End If
                    cmd.Parameters.AddWithValue("@MassaComplPienoCarico", MassaComplessiva)
                    cmd.Parameters.AddWithValue("@MassaTara", Tara)
                    cmd.Parameters.AddWithValue("@MassaRimorchiabile", MassaRimorchiabile)
                    cmd.Parameters.AddWithValue("@OmologGancioTraino", Trim(txtOmologazioneGancioTraino.Text))
                    cmd.Parameters.AddWithValue("@OmologGas", Trim(txtOmologazioneGas.Text))
                    cmd.Parameters.AddWithValue("@Assi", Trim(txtAssi.Text))
                    cmd.Parameters.AddWithValue("@Cavalli", Trim(txtCavalli.Text)).ToString()
                    cmd.Parameters.AddWithValue("@Valvole", Trim(txtValvole.Text)).ToString()
                    cmd.Parameters.AddWithValue("@Pneumatici", Trim(txtPneumatici.Text)).ToString()
                    cmd.Parameters.AddWithValue("@CodTariffa", cod_tariffa)
                    cmd.Parameters.AddWithValue("@CodModello", cod_modello)
                    cmd.Parameters.AddWithValue("@CodTrasmissione", cod_trasm)
                    cmd.Parameters.AddWithValue("@Anno", anno)
                    cmd.Parameters.AddWithValue("@ColoreTetto", colore_tetto)
                    ' Database errors here are shown with their own message and end the method, so
                    ' the owner form is not refreshed and no confirmation is shown.
                    Try
                        cn.Open()
                        ' Execute the UPDATE SQL command
                        rowsAffected = cmd.ExecuteNonQuery()
                        ' The affected-row count goes only to the console; a count of 0, meaning
                        ' no row had that ID, produces no message on the form.
                        Console.WriteLine("RowsAffected: {0}", rowsAffected)
                        cn.Close()
                    Catch e As Exception
                        MessageBox.Show(e.Message)
                        Exit Sub
                    End Try
                End Using

            Else
                ' In web mode the values are gathered into locals and passed in the exact
                ' parameter order of SQl_UpdateInTabVeicoli_SchedaCliente, with the vehicle ID
                ' last; adding or reordering a field means changing this argument list and the
                ' service method together.
                Dim intIDAnagrafica As Integer = DbInteger(txtIDAnagrafica.Text)
                Dim strCognome As String = Trim(txtNomInModifica.Text)
                Dim strNominativoProprietario As String = Trim(txtProprietario.Text)
                Dim strMarca As String = Trim(cmbMarca.Text)
                Dim strModello As String = Trim(txtModelloAuto.Text)
                Dim strTipoVeicolo As String = Trim(cmbTipoVeicolo.Text)
                Dim strAlimentazione As String = Trim(txtAlimentazione.Text)
                Dim strTarga As String = Trim(txtTarga.Text)
                Dim strTelaio As String = Trim(txtTelaio.Text)
                Dim strKmPercorsi As String = Trim(txtKMPercorsi.Text)
                Dim strKmLitro As String = Trim(txtKmLitro.Text)
                Dim strColore As String = Trim(txtColore.Text)
                Dim strDataAcquisto As String = DataPerDescrizione(txtDataAcquisto.Text)
                Dim strCilindrata As String = Trim(txtCilindrata.Text)
                Dim strImmatricolazione As String = DataPerDescrizione(txtImmatricolazione.Text)
                ' Unlike the SQL branch, both prices here go through DbDecimal with no empty-text
                ' check, and the price boxes are not rewritten.
                Dim decPrezzoAcquisto As Decimal = DbDecimal(txtPrezzoAcquisto.Text)
                Dim strNote As String = Trim(txtNote.Text)
                Dim strKilowatt As String = Trim(txtKilowatt.Text)
                Dim strTipomotore As String = Trim(txtTipomotore.Text)
                Dim str_Cavalli = Trim(txtCavalli.Text)
                Dim str_Valvole = Trim(txtValvole.Text)
                Dim str_Pneumatici = Trim(txtPneumatici.Text)
                Dim decPrezzoVendita As Decimal = DbDecimal(txtPrezzoVendita.Text)
                Dim intIDVeicoloCliente As Integer = DbInteger(txtIDVeicolo.Text)

                myServiceEvraLix.SQl_UpdateInTabVeicoli_SchedaCliente(
                    intIDAnagrafica,
                    strCognome,
                    strNominativoProprietario,
                    strMarca,
                    strModello,
                    strTipoVeicolo,
                    strAlimentazione,
                    strTarga,
                    strTelaio,
                    strKmPercorsi,
                    strKmLitro,
                    strColore,
                    strDataAcquisto,
                    strCilindrata,
                    strImmatricolazione,
                    decPrezzoAcquisto,
                    strNote,
                    strKilowatt,
                    strTipomotore,
                    Trim(txtAvanti_1.Text),
                    Trim(txtAvanti_2.Text),
                    Trim(txtAvanti_3.Text),
                    Trim(txtAvanti_4.Text),
                    Trim(txtAvanti_5.Text),
                    Trim(txtIndietro_1.Text),
                    Trim(txtIndietro_2.Text),
                    Trim(txtIndietro_3.Text),
                    Trim(txtIndietro_4.Text),
                    Trim(txtIndietro_5.Text),
                    Trim(txtLatoGuida_1.Text),
                    Trim(txtLatoGuida_2.Text),
                    Trim(txtLatoGuida_3.Text),
                    Trim(txtLatoGuida_4.Text),
                    Trim(txtLatoGuida_5.Text),
                    Trim(txtLatoGuida_6.Text),
                    Trim(txtLatoPasseggero_1.Text),
                    Trim(txtLatoPasseggero_2.Text),
                    Trim(txtLatoPasseggero_3.Text),
                    Trim(txtLatoPasseggero_4.Text),
                    Trim(txtLatoPasseggero_5.Text),
                    Trim(txtLatoPasseggero_6.Text),
                    chkInVendita.Checked,
                    chkImpegnato.Checked,
                    chkVenduto.Checked,
                    Trim(txtNumLibrettoCircolazione.Text),
                    Trim(txtNumCertificatoDiProprietà.Text),
                    decPrezzoVendita,
                    MassaComplessiva,
                    Tara,
                    MassaRimorchiabile,
                    Trim(txtOmologazioneGancioTraino.Text),
                    Trim(txtOmologazioneGas.Text),
                    Trim(txtAssi.Text),
                    str_Cavalli,
                    str_Valvole,
                    str_Pneumatici,
                    cod_tariffa,
                    cod_modello,
                    cod_trasm,
                    anno,
                    colore_tetto,
                    intIDVeicoloCliente
                    )
            End If
            ' After a save the sheet refreshes the list form that owns it, matched by Name. The
            ' customer's vehicle list is refiltered for the current IDCliente, and the
            ' vehicles-for-sale list reruns its own filter. Any other owner is left unchanged.
            If Owner.Name = "Form_ElencoAutoCLiente" Then
                Dim ff As Form_ElencoAutoCLiente = Owner
                ff.FiltraElencoAutoXCliente(DbInteger(txtIDAnagrafica.Text))
            ElseIf Owner.Name = "ElencoVeicoliInVendita" Then
                Dim ff As ElencoVeicoliInVendita = Owner
                ff.FiltraRecord()
            End If
            ' The confirmation follows either branch; an exception from the web call or from the
            ' owner refresh skips it and lands in the Catch below.
            MessageBoxAutoClose.Show("Modifica effettuata!", "Attenzione")

        Catch ex As Exception
            ' Only a generic message is shown here; the exception text is not displayed.
            MessageBox.Show("Errore durante la modifica ", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub

    Private Sub btnInsFoto_Click(sender As Object, e As EventArgs) Handles btnInsFoto.Click
        ' A photo is written by updating an existing row, so the sheet must be saved first and
        ' carry an ID.
        If Len2(txtIDVeicolo.Text) = 0 Then
            MessageBoxAutoClose.Show("Registrare prima il veicolo!", "Attenzione")
            Exit Sub
        End If
        With OpenFileDialog1
            .Filter = "jpg files (*.jpg)|*.jpg|bmp files (*.bmp)|*.bmp|gif files (*.gif)|*.gif| All files (*.*)|*.*"
            ' FilterIndex is 1-based, so 1 makes the jpg entry the default filter.
            .FilterIndex = 1
            .Title = "Apertura File Dialog"

        End With
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            Try
                Dim strFile As String = OpenFileDialog1.FileName
                ' SalvaImmagineInDB repeats the ID check on the numeric value, checks that the
                ' file exists and reports its own errors.
                SalvaImmagineInDB(strFile)

            Catch ex As Exception
                Throw ex
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Stores the whole image file as bytes in the Foto column of the current vehicle row, then
    ''' reloads the picture box from the database.
    ''' </summary>
    Private Sub SalvaImmagineInDB(PercorsoImmagine As String)
        Try
            Dim intIDVeicoloCliente As Integer = DbInteger(txtIDVeicolo.Text)
            If intIDVeicoloCliente = 0 Then
                MessageBox.Show("Prima di salvare l'immagine è necessario selezionare o registrare un veicolo.",
                            "Immagine veicolo", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            If Not IO.File.Exists(PercorsoImmagine) Then
                MessageBox.Show("Il file immagine selezionato non esiste.",
                            "Immagine veicolo", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            Dim imgBytes As Byte()
            ' The file is read entirely into memory in one call: for a 250 KB file fs.Length is
            ' 256000 and ReadBytes returns that many bytes. CInt raises OverflowException for
            ' files larger than Int32.MaxValue bytes, and the Catch below reports it.
            Using fs As New System.IO.FileStream(PercorsoImmagine, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                Using br As New System.IO.BinaryReader(fs)
                    imgBytes = br.ReadBytes(CInt(fs.Length))
                End Using
            End Using

            Dim strSql As String =
            "UPDATE TabVeicoli_SchedaCliente SET [Foto] = @Foto WHERE IDVeicoloCliente = @IDVeicoloCliente"

            ' The photo is always written with direct SQL through DB_connessione.strConnServer,
            ' whatever the value of bitModalitàWeb.
            Using cn As New SqlConnection(DB_connessione.strConnServer())
                Using cmd As New SqlCommand(strSql, cn)
                    ' The byte array is sent unchanged as an Image parameter, so whatever file
                    ' type was picked in the dialog is stored as-is.
                    cmd.Parameters.Add("@Foto", SqlDbType.Image).Value = imgBytes
                    cmd.Parameters.Add("@IDVeicoloCliente", SqlDbType.Int).Value = intIDVeicoloCliente

                    cn.Open()
                    cmd.ExecuteNonQuery()
                End Using
            End Using

            ' Reloading from the database rather than from the file makes the picture box show
            ' what was actually stored.
            CaricaImgDalDB()

        Catch ex As Exception
            MessageBox.Show("Errore durante il salvataggio dell'immagine del veicolo." & vbCrLf &
                        "Dettaglio errore: " & ex.Message,
                        "Errore immagine veicolo", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the photo by setting Foto to NULL on the current vehicle row; with no saved vehicle
    ''' the click does nothing and shows no message.
    ''' </summary>
    Private Sub btnDelImage_Click(sender As Object, e As EventArgs) Handles btnDelImage.Click
        Try
            Dim intIDVeicoloCliente As Integer = DbInteger(txtIDVeicolo.Text)
            If intIDVeicoloCliente = 0 Then Exit Sub

            Dim strSql As String =
            "UPDATE TabVeicoli_SchedaCliente SET [Foto] = @Foto WHERE IDVeicoloCliente = @IDVeicoloCliente"

            Using cn As New SqlConnection(DB_connessione.strConnServer())
                Using cmd As New SqlCommand(strSql, cn)
                    ' DBNull.Value sends SQL NULL; leaving Value as Nothing would make the command
                    ' fail for a parameter without a value.
                    cmd.Parameters.Add("@Foto", SqlDbType.Image).Value = System.DBNull.Value
                    cmd.Parameters.Add("@IDVeicoloCliente", SqlDbType.Int).Value = intIDVeicoloCliente

                    cn.Open()
                    cmd.ExecuteNonQuery()
                End Using
            End Using

            ' CaricaImgDalDB reloads from the now-empty column, and Refresh forces the picture box
            ' to repaint at once.
            CaricaImgDalDB()
            pbFotoAuto.Refresh()

        Catch ex As Exception
            MessageBox.Show("Errore durante l'eliminazione dell'immagine del veicolo." & vbCrLf &
                        "Dettaglio errore: " & ex.Message,
                        "Errore immagine veicolo", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    'CERCA VEICOLO DA ELENCO PRESENTI
    Private Sub txtCercaXTarga_GotFocus(sender As Object, e As EventArgs) Handles txtCercaXTarga.GotFocus
        ' Focus colouring: the search box turns yellow while it has focus and white when focus
        ' leaves.
        YellowColor(txtCercaXTarga)
    End Sub

    Private Sub txtCercaXTarga_LostFocus(sender As Object, e As EventArgs) Handles txtCercaXTarga.LostFocus
        WhiteColor(txtCercaXTarga)
    End Sub

    Private Sub txtCercaXTarga_TextChanged(sender As Object, e As EventArgs) Handles txtCercaXTarga.TextChanged
        ' Filtering runs on every text change only while bitAvviaFiltro is True; when it is False,
        ' typed text has no effect until FiltraRecord is called from elsewhere.
        If bitAvviaFiltro = True Then
            FiltraRecord()
        End If
    End Sub
    Private Sub txtCercaXTelaio_GotFocus(sender As Object, e As EventArgs) Handles txtCercaXTelaio.GotFocus
        YellowColor(txtCercaXTelaio)
    End Sub

    Private Sub txtCercaXTelaio_LostFocus(sender As Object, e As EventArgs) Handles txtCercaXTelaio.LostFocus
        WhiteColor(txtCercaXTelaio)
    End Sub

    Private Sub txtCercaXTelaio_TextChanged(sender As Object, e As EventArgs) Handles txtCercaXTelaio.TextChanged
        ' Same gating as the plate box: each chassis keystroke refilters only while bitAvviaFiltro
        ' is True.
        If bitAvviaFiltro = True Then
            FiltraRecord()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the vehicle grid from scratch on each call. Each filled filter box adds one AND
    ''' condition to a fixed base condition, and the rows come back ordered by owner name.
    ''' </summary>
    Sub FiltraRecord()
        Dim strAdd As New System.Text.StringBuilder
        Dim strIn As String
        ' Len2 results are used as conditions, so any nonzero length turns a filter on and empty
        ' boxes add nothing.
        If Len2(txtAnagraficaXFiltroScheda.Text) Then
            ' The customer filter tests txtAnagraficaXFiltroScheda for text but takes the ID from
            ' txtIDAnagraficaXFiltroScheda, and it appends the number unquoted.
            Dim c As Integer = DbInteger(txtIDAnagraficaXFiltroScheda.Text)
            strAdd.Append(" AND IDCliente = " & c)
        End If
        If Len2(txtFiltraPerConducente.Text) Then
            ' opzCheiniziaPer sets the match mode for every text filter at once: checked means
            ' starts-with, unchecked means contains.
            If opzCheiniziaPer.Checked = True Then
                strAdd.Append(" AND NominativoProprietario LIKE '" & Trim(Apici(txtFiltraPerConducente.Text)) & "%'")
            Else
                strAdd.Append(" AND NominativoProprietario LIKE '%" & Trim(Apici(txtFiltraPerConducente.Text)) & "%'")
            End If
        End If
        If Len2(txtFiltraxModello.Text) Then
            If opzCheiniziaPer.Checked = True Then
                strAdd.Append(" AND ModelloAutomezzo LIKE '" & Trim(Apici(txtFiltraxModello.Text)) & "%'")
            Else
                strAdd.Append(" AND ModelloAutomezzo LIKE '%" & Trim(Apici(txtFiltraxModello.Text)) & "%'")
            End If
        End If
        If Len2(txtFiltraCodMotore.Text) Then
            If opzCheiniziaPer.Checked = True Then
                strAdd.Append(" AND Tipomotore LIKE '" & Trim(Apici(txtFiltraCodMotore.Text)) & "%'")
            Else
                strAdd.Append(" AND Tipomotore LIKE '%" & Trim(Apici(txtFiltraCodMotore.Text)) & "%'")
            End If
        End If
        ' Example for the plate AB12: starts-with appends AND Targa LIKE 'AB12%', while contains
        ' appends AND Targa LIKE '%AB12%'.
        If Len2(txtCercaXTarga.Text) Then
            If opzCheiniziaPer.Checked = True Then
                strAdd.Append(" AND Targa LIKE '" & Trim(Apici(txtCercaXTarga.Text)) & "%'")
            Else
                strAdd.Append(" AND Targa LIKE '%" & Trim(Apici(txtCercaXTarga.Text)) & "%'")
            End If
        End If
        If Len2(txtCercaXTelaio.Text) Then
            If opzCheiniziaPer.Checked = True Then
                strAdd.Append(" AND Telaio LIKE '" & Trim(Apici(txtCercaXTelaio.Text)) & "%'")
            Else
                strAdd.Append(" AND Telaio LIKE '%" & Trim(Apici(txtCercaXTelaio.Text)) & "%'")
            End If
        End If
        If Len2(cmbFiltraPerMarca.Text) Then
            If opzCheiniziaPer.Checked = True Then
                strAdd.Append(" AND Marca LIKE '" & Trim(Apici(cmbFiltraPerMarca.Text)) & "%'")
            Else
                strAdd.Append(" AND Marca LIKE '%" & Trim(Apici(cmbFiltraPerMarca.Text)) & "%'")
            End If
        End If

        ' The base condition IDVeicoloCliente <> 0 lets every added clause begin with AND; with no
        ' filters set, the query returns every row whose ID is not 0.
        strIn = "SELECT * " &
                "FROM  TabVeicoli_SchedaCliente " &
                "WHERE IDVeicoloCliente <> 0 " & strAdd.ToString.Substring(0) &
                " Order by NominativoProprietario"

        Dim dtsTabVeicoli_SchedaCliente As DataSet
        ' The same table name is passed here and used as DataMember below, so the two strings must
        ' stay identical for the grid to bind.
        dtsTabVeicoli_SchedaCliente = cl._DataSet(strIn, "TabVeicoli_SchedaCliente")

        ' With AutoGenerateColumns off, only the columns defined on the grid are shown, so a new
        ' table column stays hidden until a grid column is added for it.
        dgElencoVeicoli.AutoGenerateColumns = False
        dgElencoVeicoli.DataSource = dtsTabVeicoli_SchedaCliente
        dgElencoVeicoli.DataMember = ("TabVeicoli_SchedaCliente")
        ' This local intIDCliente stays 0 when no customer filter is set and is used only for the
        ' document list below.
        Dim intIDCliente As Integer = 0
        If Len2(txtIDAnagraficaXFiltroScheda.Text) Then
            intIDCliente = DbInteger(txtIDAnagraficaXFiltroScheda.Text)
        End If
        ' When DocVeicolo is checked, the document grid follows the vehicle on the sheet.
        ' intIDVeicoloCliente is not declared in this method and is the same variable that
        ' btnNuovoIntervento_Click assigns.
        If DocVeicolo.Checked = True Then
            If Len2(txtIDVeicolo.Text) Then
                intIDVeicoloCliente = DbInteger(txtIDVeicolo.Text)
            Else
                intIDVeicoloCliente = 0
            End If
            ' With no vehicle on the sheet, the document grid is unbound, the counter shows the
            ' grid's row count afterwards, and the method ends without loading documents.
            If intIDVeicoloCliente = 0 Then
                dgElencoDoc_PerAuto.DataSource = Nothing
                txtNumDoc.Text = CStr(dgElencoDoc_PerAuto.RowCount)
                Exit Sub
            End If
            FiltraElencoDocPerAuto(intIDCliente, intIDVeicoloCliente)
        End If
    End Sub

    ''' <summary>
    ''' Opens a new repair job for the vehicle on the sheet, then refreshes the job list for that
    ''' customer, vehicle and plate.
    ''' </summary>
    Private Sub btnNuovoIntervento_Click(sender As Object, e As EventArgs) Handles btnNuovoIntervento.Click
        If Len2(txtIDVeicolo.Text) = 0 Then
            MessageBoxAutoClose.Show("Veicolo non selezionato!", "Attenzione")
            Exit Sub
        End If
        If Len2(txtIDAnagrafica.Text) = 0 Then
            MessageBoxAutoClose.Show("Selezionare il cliente!", "Attenzione")
            Exit Sub
        End If
        ' These assign the intIDCliente and intIDVeicoloCliente variables that FiltraRecord and
        ' other code in the form also use; CInt needs both boxes to hold whole numbers.
        intIDCliente = CInt(txtIDAnagrafica.Text)
        intIDVeicoloCliente = CInt(txtIDVeicolo.Text)

        ' The form passes itself as owner of the new job window, together with both IDs set just
        ' above.
        AperturaForm.NuovoSkInterventoXCliente(Me, intIDCliente, intIDVeicoloCliente)
        ' The plate for the job filter is read from the grid's current row, not from txtTarga, so
        ' the grid selection must be on the same vehicle as the sheet for the filter to match.
        ' With no current row the job list is not refreshed.
        If dgElencoVeicoli.CurrentRow Is Nothing Then Exit Sub
        Dim curr_index As Integer = dgElencoVeicoli.CurrentRow.Index
        Dim txt_targa As String = dgElencoVeicoli.Item("col_Targa", curr_index).Value.ToString
        FiltraIntervento(intIDCliente, intIDVeicoloCliente, txt_targa, Nothing, Nothing)
    End Sub

End Class
