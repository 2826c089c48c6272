Imports ClosedXML.Excel
Imports System.IO

Partial Public Class Form_SchedaVeicoloCliente
    Inherits System.Windows.Forms.Form

    ' carica immagine gia' caricato sul DB
    Public Sub CaricaImgDalDB()
        Try
            ' A vehicle id of 0 means no record has been saved yet, so the picture is cleared and
            ' no query runs.
            Dim intIDVeicolo As Integer = DbInteger(txtIDVeicolo.Text)
            If intIDVeicolo = 0 Then
                pbFotoAuto.Image = Nothing
                Exit Sub
            End If
            Dim query As String = "SELECT Foto FROM TabVeicoli_SchedaCliente WHERE IDVeicoloCliente = @IDVeicoloCliente"
            Using conn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
                Using cmd As New SqlClient.SqlCommand(query, conn)
                    ' The id is passed as a typed Int parameter, so it is never built into the SQL
                    ' text.
                    cmd.Parameters.Add("@IDVeicoloCliente", SqlDbType.Int).Value = intIDVeicolo
                    conn.Open()
                    ' CloseConnection ties the connection's lifetime to the reader: closing the
                    ' reader also closes the connection, and the enclosing Using blocks dispose
                    ' both.
                    Using reader As SqlClient.SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
                        If reader.Read Then
                            ' There are three cases and each leaves a defined picture. A NULL
                            ' photo column clears it, a stored blob replaces it, and a missing row
                            ' clears it too.
                            If reader("Foto") Is DBNull.Value Then
                                pbFotoAuto.Image = Nothing
                            Else
                                ' The Foto column is cast straight to a byte array. A non-binary
                                ' column type would raise an exception, which the Catch below
                                ' reports.
                                Dim imgBytes() As Byte = CType(reader("Foto"), Byte())
                                Using ms As New MemoryStream(imgBytes)
                                    Using img As Image = Image.FromStream(ms)
                                        pbFotoAuto.Image = New Bitmap(img)
                                    End Using
                                End Using
                            End If
                        Else
                            ' No row for this id, for example after the record was deleted, so any
                            ' previously shown photo is removed.
                            pbFotoAuto.Image = Nothing
                        End If
                    End Using
                End Using
            End Using
        Catch ex As Exception
            ' Any failure, whether connection, query or image decoding, is only reported. The
            ' picture box keeps whatever image it had before.
            MessageBox.Show("Errore durante il caricamento dell'immagine del veicolo." & vbCrLf & "Dettaglio errore: " & ex.Message, "Errore immagine veicolo", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The checks run in a fixed order before anything is written: customer present, model present,
    ''' chassis not duplicated, plate not duplicated. The first failing check shows a message, moves
    ''' focus where a field is involved, and stops.
    ''' </summary>
    Private Sub btnSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalva.Click
        ' The customer id is copied into intIDCliente only after the field is known to be
        ' non-empty.
        If Len2(txtIDAnagrafica.Text) = 0 Then
            MessageBoxAutoClose.Show("Selezionare un cliente.", "Attenzione")
            Exit Sub
        Else
            intIDCliente = DbInteger(txtIDAnagrafica.Text)
        End If
        ' Model is the only mandatory vehicle field checked here. Every other box may be left
        ' empty and is saved as an empty or zero value.
        If Len2(Me.txtModelloAuto.Text) = 0 Then
            MessageBoxAutoClose.Show("Campo Obbligatorio.", "Attenzione")
            Me.txtModelloAuto.Focus()
            Exit Sub
        End If
        If lblErrTelaio.Visible Then
            MessageBoxAutoClose.Show("Telaio già presente!", "Attenzione")
            Me.txtTelaio.Focus()
            Exit Sub
        End If
        If lblErrTarga.Visible Then
            MessageBoxAutoClose.Show("Targa già presente!", "Attenzione")
            Me.txtTarga.Focus()
            Exit Sub
        End If

        ' A new form saves through Inserisci. After the first save registra is False, so later
        ' clicks go through the confirmation and Modifica.
        If registra = True Then
            Inserisci()
        Else
            ' Only a Yes answer runs Modifica. A No answer leaves the stored record unchanged and
            ' returns before the list refresh below.
            Dim Messaggio As String = MessageBox.Show("Confermi la modifica?", "Attenzione", MessageBoxButtons.YesNo)
            If Messaggio = vbYes Then
                Modifica()
                ' Update mode is kept after a successful modification, so further clicks keep
                ' updating the same record.
                registra = False
            ElseIf Messaggio = vbNo Then
                Exit Sub
            End If
        End If

        ' Reached after an insert or after a confirmed update, so the list reflects the saved
        ' data. It is skipped when validation fails or the user declines.
        FiltraRecord()
    End Sub

    ''' <summary>
    ''' Saves a new vehicle along one of two paths chosen by bitModalitàWeb. With it False, a
    ''' parameterised INSERT runs on the local server and the new id is read back with @@IDENTITY.
    ''' Otherwise the web service performs the insert and returns the id. Both paths then store the
    ''' id, switch the form to update mode and refresh the owner list.
    ''' </summary>
    Public Sub Inserisci()
        ' Masses are parsed once here with DbDecimal, so both save paths send the same decimal
        ' values.
        Dim massacomplessiva As Decimal
        Dim tara As Decimal
        Dim massarimorchiabile As Decimal

        ' This local hides the form's IDVeicoloCliente column field for the rest of the method.
        Dim IDVeicoloCliente As Integer
        Dim CodTariffa As String
        Dim CodModello As String
        Dim CodTrasmissione As String
        Dim Anno As String
        Dim ColoreTetto As String

        ' The tariff, model, transmission, year and roof-colour codes are taken untrimmed, unlike
        ' most other text fields, and passed unchanged to either path.
        CodTariffa = Me.cmbCodTariffa.Text
        CodModello = Me.txtCodModello.Text
        CodTrasmissione = Me.txtCodTrasmissione.Text
        Anno = Me.txtAnno.Text
        ColoreTetto = Me.txtColoreTetto.Text
        massacomplessiva = DbDecimal(Me.txtMassaComplessiva.Text)
        tara = DbDecimal(Me.txtTara.Text)
        massarimorchiabile = DbDecimal(Me.txtMassaRimorchiabile.Text)

        If bitModalitàWeb = False Then
            Dim sql As String = "INSERT INTO TabVeicoli_SchedaCliente ([IDCliente],[Cognome],[NominativoProprietario],[Marca],[ModelloAutomezzo],[TipoVeicolo],[Alimentazione],[Targa],[Telaio],[KmPercorsi], " & _
             " [KmLitro],[Colore],[DataAcquisto],[Cilindrata],[Immatricolazione],[PrezzoAcquisto],[Note],[Kilowatt],[Tipomotore], " & _
             " [CFront1],[CFront2],[CFront3],[CFront4],[CFront5],[CBack1],[CBack2],[CBack3],[CBack4],[CBack5], " & _
             " [CLeft1],[CLeft2],[CLeft3],[CLeft4],[CLeft5], [CLeft6],[CRight1],[CRight2],[CRight3],[CRight4],[CRight5], [CRight6], [InVendita], " & _
             " [Impegnato], [Venduto], [NumLIbrettoCircolazione], [NumCertificatoProprietà], [PrezzoVendita], [MassaComplPienoCarico], [MassaTara], " & _
             " [MassaRimorchiabile], [OmologGancioTraino], [OmologGas], [Assi],[Cavalli],[Valvole],[Pneumatici],[CodTariffa],[CodModello],[CodTrasmissione],[Anno],[ColoreTetto]) VALUES (@IDCliente,@Cognome,@NominativoProprietario,@Marca,@ModelloAutomezzo,@TipoVeicolo,@Alimentazione,@Targa,@Telaio,@KmPercorsi, " & _
             " @KmLitro,@Colore,@DataAcquisto,@Cilindrata,@Immatricolazione,@PrezzoAcquisto,@Note,@Kilowatt,@Tipomotore, " & _
             " @CFront1,@CFront2,@CFront3,@CFront4,@CFront5,@CBack1,@CBack2,@CBack3,@CBack4,@CBack5, " & _
             " @CLeft1,@CLeft2,@CLeft3,@CLeft4,@CLeft5, @CLeft6,@CRight1,@CRight2,@CRight3,@CRight4,@CRight5, @CRight6, @InVendita, @Impegnato, " & _
             " @Venduto, @NumLIbrettoCircolazione, @NumCertificatoProprietà, @PrezzoVendita, @MassaComplPienoCarico, @MassaTara, @MassaRimorchiabile, " & _
             " @OmologGancioTraino, @OmologGas, @Assi, @Cavalli, @Valvole, @Pneumatici, @CodTariffa, @CodModello, @CodTrasmissione, @Anno, @ColoreTetto) "

            ' The connection is disposed by Using even if ExecuteNonQuery throws.
            Using conn As New SqlClient.SqlConnection(strConnServer)
                Dim cmd As New SqlClient.SqlCommand(sql, conn)
                ' AddWithValue infers each parameter's SQL type from the .NET value. Trimmed
                ' strings go as NVarChar, the checkbox states as Bit, and the DbDecimal results as
                ' Decimal.
                cmd.Parameters.AddWithValue("@IDCliente", DbInteger(txtIDAnagrafica.Text))
                cmd.Parameters.AddWithValue("@Cognome", Trim(Me.txtNomInModifica.Text))
                cmd.Parameters.AddWithValue("@NominativoProprietario", Trim(Me.txtProprietario.Text))
                cmd.Parameters.AddWithValue("@Marca", Trim(Me.cmbMarca.Text))
                cmd.Parameters.AddWithValue("@ModelloAutomezzo", Trim(Me.txtModelloAuto.Text))
                cmd.Parameters.AddWithValue("@TipoVeicolo", Me.cmbTipoVeicolo.Text)
                cmd.Parameters.AddWithValue("@Alimentazione", Trim(txtAlimentazione.Text))
                cmd.Parameters.AddWithValue("@Targa", Trim(Me.txtTarga.Text))
                cmd.Parameters.AddWithValue("@Telaio", Trim(Me.txtTelaio.Text))
                ' Kilometres, consumption, displacement, power and similar values are sent as
                ' trimmed text, not as numbers. Any conversion depends on the column types.
                cmd.Parameters.AddWithValue("@KmPercorsi", Trim(Me.txtKMPercorsi.Text))
                cmd.Parameters.AddWithValue("@KmLitro", Trim(Me.txtKmLitro.Text))
                cmd.Parameters.AddWithValue("@Colore", Trim(Me.txtColore.Text))
                ' Both dates pass through DataPerDescrizione before being stored, in this path and
                ' in the web path. Any format change must be made to both.
                cmd.Parameters.AddWithValue("@DataAcquisto", DataPerDescrizione(Me.txtDataAcquisto.Text))
                cmd.Parameters.AddWithValue("@Cilindrata", Trim(Me.txtCilindrata.Text))
                cmd.Parameters.AddWithValue("@Immatricolazione", DataPerDescrizione(Me.txtImmatricolazione.Text))

                cmd.Parameters.AddWithValue("@CFront1", Trim(Me.txtAvanti_1.Text))
                cmd.Parameters.AddWithValue("@CFront2", Trim(Me.txtAvanti_2.Text))
                cmd.Parameters.AddWithValue("@CFront3", Trim(Me.txtAvanti_3.Text))
                cmd.Parameters.AddWithValue("@CFront4", Trim(Me.txtAvanti_4.Text))
                cmd.Parameters.AddWithValue("@CFront5", Trim(Me.txtAvanti_5.Text))
                cmd.Parameters.AddWithValue("@CBack1", Trim(Me.txtIndietro_1.Text))
                cmd.Parameters.AddWithValue("@CBack2", Trim(Me.txtIndietro_2.Text))
                cmd.Parameters.AddWithValue("@CBack3", Trim(Me.txtIndietro_3.Text))
                cmd.Parameters.AddWithValue("@CBack4", Trim(Me.txtIndietro_4.Text))
                cmd.Parameters.AddWithValue("@CBack5", Trim(Me.txtIndietro_5.Text))
                cmd.Parameters.AddWithValue("@CLeft1", Trim(Me.txtLatoGuida_1.Text))
                cmd.Parameters.AddWithValue("@CLeft2", Trim(Me.txtLatoGuida_2.Text))
                cmd.Parameters.AddWithValue("@CLeft3", Trim(Me.txtLatoGuida_3.Text))
                cmd.Parameters.AddWithValue("@CLeft4", Trim(Me.txtLatoGuida_4.Text))
                cmd.Parameters.AddWithValue("@CLeft5", Trim(Me.txtLatoGuida_5.Text))
                cmd.Parameters.AddWithValue("@CLeft6", Trim(Me.txtLatoGuida_6.Text))
                cmd.Parameters.AddWithValue("@CRight1", Trim(Me.txtLatoPasseggero_1.Text))
                cmd.Parameters.AddWithValue("@CRight2", Trim(Me.txtLatoPasseggero_2.Text))
                cmd.Parameters.AddWithValue("@CRight3", Trim(Me.txtLatoPasseggero_3.Text))
                cmd.Parameters.AddWithValue("@CRight4", Trim(Me.txtLatoPasseggero_4.Text))
                cmd.Parameters.AddWithValue("@CRight5", Trim(Me.txtLatoPasseggero_5.Text))
                cmd.Parameters.AddWithValue("@CRight6", Trim(Me.txtLatoPasseggero_6.Text))
                cmd.Parameters.AddWithValue("@InVendita", Me.chkInVendita.Checked)
                cmd.Parameters.AddWithValue("@Impegnato", Me.chkImpegnato.Checked)
                cmd.Parameters.AddWithValue("@Venduto", Me.chkVenduto.Checked)
                cmd.Parameters.AddWithValue("@NumLIbrettoCircolazione", Trim(Me.txtNumLibrettoCircolazione.Text))
                cmd.Parameters.AddWithValue("@NumCertificatoProprietà", Trim(Me.txtNumCertificatoDiProprietà.Text))
                ' An empty sale price is stored as 0, and the box is rewritten with the {0:N}
                ' format of 0 so the form shows what was saved. Example: with an empty box under a
                ' culture using a comma separator, the text becomes "0,00".
                If Len2(Me.txtPrezzoVendita.Text) = 0 Then
                    cmd.Parameters.AddWithValue("@PrezzoVendita", 0)
                    Me.txtPrezzoVendita.Text = String.Format("{0:N}", 0)
                Else
                    cmd.Parameters.AddWithValue("@PrezzoVendita", DbDecimal(Me.txtPrezzoVendita.Text))
                End If
                ' Purchase price follows the same empty-to-zero rule. The web path instead passes
                ' DbDecimal of the raw text and leaves both boxes as typed.
                If Len2(Me.txtPrezzoAcquisto.Text) = 0 Then
                    cmd.Parameters.AddWithValue("@PrezzoAcquisto", 0)
                    Me.txtPrezzoAcquisto.Text = String.Format("{0:N}", 0)
                Else
                    cmd.Parameters.AddWithValue("@PrezzoAcquisto", DbDecimal(Me.txtPrezzoAcquisto.Text))
                End If
                cmd.Parameters.AddWithValue("@Note", Trim(Me.txtNote.Text))
                cmd.Parameters.AddWithValue("@Kilowatt", Trim(Me.txtKilowatt.Text))
                cmd.Parameters.AddWithValue("@Tipomotore", Trim(Me.txtTipomotore.Text))
                ' The masses computed at the top of the method feed the three mass columns.
                cmd.Parameters.AddWithValue("@MassaComplPienoCarico", massacomplessiva)
                cmd.Parameters.AddWithValue("@MassaTara", tara)
                cmd.Parameters.AddWithValue("@MassaRimorchiabile", massarimorchiabile)
                cmd.Parameters.AddWithValue("@OmologGancioTraino", Trim(Me.txtOmologazioneGancioTraino.Text))
                cmd.Parameters.AddWithValue("@OmologGas", Trim(Me.txtOmologazioneGas.Text))
                cmd.Parameters.AddWithValue("@Assi", Trim(Me.txtAssi.Text))
                cmd.Parameters.AddWithValue("@Cavalli", Trim(Me.txtCavalli.Text)).ToString()
                cmd.Parameters.AddWithValue("@Valvole", Trim(Me.txtValvole.Text)).ToString()
                cmd.Parameters.AddWithValue("@Pneumatici", Trim(Me.txtPneumatici.Text)).ToString()
                cmd.Parameters.AddWithValue("@CodTariffa", CodTariffa)
                cmd.Parameters.AddWithValue("@CodModello", CodModello)
                cmd.Parameters.AddWithValue("@CodTrasmissione", CodTrasmissione)
                cmd.Parameters.AddWithValue("@Anno", Anno)
                cmd.Parameters.AddWithValue("@ColoreTetto", ColoreTetto)

                ' An error while opening or executing is shown and the method then returns without
                ' marking the record as saved.
                Try
                    conn.Open()
                    Dim rowsAffected As Integer = cmd.ExecuteNonQuery()
                    IDVeicoloCliente = CInt(New SqlClient.SqlCommand("SELECT CAST(@@IDENTITY AS int)", conn).ExecuteScalar())
                    ' The affected row count goes to the console only and does not influence the
                    ' flow.
                    Console.WriteLine("RowsAffected: {0}", rowsAffected)
                    conn.Close()
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                End Try
            End Using

            ' Reads Owner.Name without a null check, so the form must be shown with an owner. When
            ' the owner is the customer's vehicle list, that list is filtered again by this
            ' customer.
            If Owner.Name = "Form_ElencoAutoCLiente" Then DirectCast(Owner, Form_ElencoAutoCLiente).FiltraElencoAutoXCliente(DbInteger(txtIDAnagrafica.Text))
        Else
            ' In web mode the values are collected with the same trimming and parsing rules as the
            ' SQL path. The exception is the prices, which are not forced to 0 in the text boxes.
            Dim cliniz As Integer = DbInteger(txtIDAnagrafica.Text)
            Dim cognomeiniz As String = Trim(Me.txtNomInModifica.Text)
            Dim proprietarioiniz As String = Trim(txtProprietario.Text)
            Dim marcainiz As String = Trim(Me.cmbMarca.Text)
            Dim modelloiniz As String = Trim(Me.txtModelloAuto.Text)

            Dim tipoveicoloiniz As String = Trim(Me.cmbTipoVeicolo.Text)
            Dim alimentazioneiniz As String = Trim(txtAlimentazione.Text)
            Dim targainiz As String = Trim(Me.txtTarga.Text)
            Dim telaioiniz As String = Trim(Me.txtTelaio.Text)
            Dim kmpercorsiiniz As String = Trim(txtKMPercorsi.Text)
            Dim kmlitroiniz As String = Trim(txtKmLitro.Text)
            Dim coloreiniz As String = Trim(txtColore.Text)
            Dim dataacquisto As String = DataPerDescrizione(Me.txtDataAcquisto.Text)
            Dim cilindrataacquisto As String = Trim(Me.txtCilindrata.Text)
            Dim immatricolazione As String = DataPerDescrizione(Me.txtImmatricolazione.Text)
            Dim prezzoacquisto As Decimal = DbDecimal(Me.txtPrezzoAcquisto.Text)
            Dim note As String = Trim(Me.txtNote.Text)
            Dim kilowatt As String = Trim(Me.txtKilowatt.Text)
            Dim tipomotore As String = Trim(Me.txtTipomotore.Text)
            Dim prezzovendita As Decimal = DbDecimal(Me.txtPrezzoVendita.Text)
            Dim cavalli As String = Trim(txtCavalli.Text)
            Dim valvole As String = Trim(txtValvole.Text)
            Dim pneumatici As String = Trim(txtPneumatici.Text)
            ' The service inserts the record and returns its id. The arguments are positional, so
            ' their order must match the service method exactly: tyres front, back, driver side,
            ' passenger side, then status flags, documents, prices, masses, approvals and codes.
            IDVeicoloCliente = myServiceEvraLix.SQl_InsertInTabVeicoli_SchedaCliente(cliniz, cognomeiniz, proprietarioiniz, marcainiz, modelloiniz, tipoveicoloiniz, alimentazioneiniz, targainiz, telaioiniz, kmpercorsiiniz,
            kmlitroiniz, coloreiniz, dataacquisto, cilindrataacquisto, immatricolazione, prezzoacquisto, note, kilowatt, tipomotore,
            Trim(Me.txtAvanti_1.Text), Trim(Me.txtAvanti_2.Text), Trim(Me.txtAvanti_3.Text), Trim(Me.txtAvanti_4.Text), Trim(Me.txtAvanti_5.Text),
            Trim(Me.txtIndietro_1.Text), Trim(Me.txtIndietro_2.Text), Trim(Me.txtIndietro_3.Text), Trim(Me.txtIndietro_4.Text), Trim(Me.txtIndietro_5.Text),
            Trim(Me.txtLatoGuida_1.Text), Trim(Me.txtLatoGuida_2.Text), Trim(Me.txtLatoGuida_3.Text), Trim(Me.txtLatoGuida_4.Text), Trim(Me.txtLatoGuida_5.Text), Trim(Me.txtLatoGuida_6.Text),
            Trim(Me.txtLatoPasseggero_1.Text), Trim(Me.txtLatoPasseggero_2.Text), Trim(Me.txtLatoPasseggero_3.Text), Trim(Me.txtLatoPasseggero_4.Text), Trim(Me.txtLatoPasseggero_5.Text), Trim(Me.txtLatoPasseggero_6.Text),
             chkInVendita.Checked, chkImpegnato.Checked, chkVenduto.Checked, Trim(Me.txtNumLibrettoCircolazione.Text), Trim(Me.txtNumCertificatoDiProprietà.Text), prezzovendita,
             massacomplessiva, tara, massarimorchiabile, Trim(Me.txtOmologazioneGancioTraino.Text), Trim(Me.txtOmologazioneGas.Text), Trim(Me.txtAssi.Text), cavalli, valvole, pneumatici,
             CodTariffa, CodModello, CodTrasmissione, Anno, ColoreTetto)
        End If
        ' The integer id is written into the id box, which CaricaImgDalDB reads to find the photo
        ' of this record.
        Me.txtIDVeicolo.Text = IDVeicoloCliente
        intIDVeicoloCliente = IDVeicoloCliente
        MessageBoxAutoClose.Show("Registrazione Automezzo effettuata!", "Attenzione")
        ' From here on the button and registra both signal update mode, so a second click does not
        ' insert a duplicate record.
        Me.btnSalva.Text = "Aggiorna"
        registra = False
        ' intIDCliente is set again from the customer box, keeping it consistent with the customer
        ' of the saved record.
        intIDCliente = DbInteger(txtIDAnagrafica.Text)
        ' The owner's list is refreshed according to which form opened this one. The customer
        ' vehicle list is filtered by customer id, while the for-sale list reruns its own
        ' FiltraRecord.
        If Owner.Name = "Form_ElencoAutoCLiente" Then DirectCast(Owner, Form_ElencoAutoCLiente).FiltraElencoAutoXCliente(DbInteger(txtIDAnagrafica.Text))
        If Owner.Name = "ElencoVeicoliInVendita" Then
            DirectCast(Owner, ElencoVeicoliInVendita).FiltraRecord()
        End If

    End Sub

End Class
