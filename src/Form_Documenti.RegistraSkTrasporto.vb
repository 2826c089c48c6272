Imports System.Data.SqlClient
Imports System.Data.DataTable
Partial Public Class Form_Documenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each LostFocus handler sets its box back to AliceBlue directly, while the matching GotFocus
    ''' handler delegates to YellowColor. Because the resting colour is written out in every
    ''' handler, changing it means editing each one.
    ''' </summary>
    Private Sub txtCapCaricatore_LostFocus(ByVal sender As Object,
                                    ByVal e As System.EventArgs) Handles txtCapCaricatore.LostFocus
        txtCapCaricatore.BackColor = Color.AliceBlue
    End Sub
    ''' <summary>
    ''' Each handler receives sender but ignores it and names its own box, so every Sub serves
    ''' exactly one control. The wiring comes only from the Handles clause, so a new box needs its
    ''' own pair of handlers.
    ''' </summary>
    Private Sub txtProvCaricatore_GotFocus(ByVal sender As Object,
                                    ByVal e As System.EventArgs) Handles txtProvCaricatore.GotFocus
        YellowColor(txtProvCaricatore)
    End Sub
    Private Sub txtProvCaricatore_LostFocus(ByVal sender As Object,
                                    ByVal e As System.EventArgs) Handles txtProvCaricatore.LostFocus
        txtProvCaricatore.BackColor = Color.AliceBlue
    End Sub
    Private Sub txtPivaCaricatore_GotFocus(ByVal sender As Object,
                                    ByVal e As System.EventArgs) Handles txtPivaCaricatore.GotFocus
        YellowColor(txtPivaCaricatore)
    End Sub
    Private Sub txtPivaCaricatore_LostFocus(ByVal sender As Object,
                                    ByVal e As System.EventArgs) Handles txtPivaCaricatore.LostFocus
        txtPivaCaricatore.BackColor = Color.AliceBlue
    End Sub
    Private Sub txtTelCaricatore_GotFocus(ByVal sender As Object,
                                    ByVal e As System.EventArgs) Handles txtTelCaricatore.GotFocus
        YellowColor(txtTelCaricatore)
    End Sub
    Private Sub txtTelCaricatore_LostFocus(ByVal sender As Object,
                                    ByVal e As System.EventArgs) Handles txtTelCaricatore.LostFocus
        txtTelCaricatore.BackColor = Color.AliceBlue
    End Sub
    ''' <summary>
    ''' The owner handlers change only BackColor and never Text. The values that
    ''' SQL_RegistraSkTrasporto trims and stores are therefore exactly what the user typed, whatever
    ''' the focus history.
    ''' </summary>
    Private Sub txtRagSocProprietario_GotFocus(ByVal sender As Object,
                                    ByVal e As System.EventArgs) Handles txtRagSocProprietario.GotFocus
        YellowColor(txtRagSocProprietario)
    End Sub
    Private Sub txtRagSocProprietario_LostFocus(ByVal sender As Object,
                                    ByVal e As System.EventArgs) Handles txtRagSocProprietario.LostFocus
        txtRagSocProprietario.BackColor = Color.AliceBlue
    End Sub
    Private Sub txtIndirizzoProprietario_GotFocus(ByVal sender As Object,
                                    ByVal e As System.EventArgs) Handles txtIndirizzoProprietario.GotFocus
        YellowColor(txtIndirizzoProprietario)
    End Sub
    Private Sub txtIndirizzoProprietario_LostFocus(ByVal sender As Object,
                                    ByVal e As System.EventArgs) Handles txtIndirizzoProprietario.LostFocus
        txtIndirizzoProprietario.BackColor = Color.AliceBlue
    End Sub
    Private Sub txtComuneProprietario_GotFocus(ByVal sender As Object,
                                    ByVal e As System.EventArgs) Handles txtComuneProprietario.GotFocus
        YellowColor(txtComuneProprietario)
    End Sub
    Private Sub txtComuneProprietario_LostFocus(ByVal sender As Object,
                                    ByVal e As System.EventArgs) Handles txtComuneProprietario.LostFocus
        txtComuneProprietario.BackColor = Color.AliceBlue
    End Sub
    Private Sub txtCapProprietario_GotFocus(ByVal sender As Object,
                                    ByVal e As System.EventArgs) Handles txtCapProprietario.GotFocus
        YellowColor(txtCapProprietario)
    End Sub
    Private Sub txtCapProprietario_LostFocus(ByVal sender As Object,
                                    ByVal e As System.EventArgs) Handles txtCapProprietario.LostFocus
        txtCapProprietario.BackColor = Color.AliceBlue
    End Sub
    Private Sub txtProvProprietario_GotFocus(ByVal sender As Object,
                                    ByVal e As System.EventArgs) Handles txtProvProprietario.GotFocus
        YellowColor(txtProvProprietario)
    End Sub
    Private Sub txtProvProprietario_LostFocus(ByVal sender As Object,
                                    ByVal e As System.EventArgs) Handles txtProvProprietario.LostFocus
        txtProvProprietario.BackColor = Color.AliceBlue
    End Sub
    Private Sub txtPivaProprietario_GotFocus(ByVal sender As Object,
                                    ByVal e As System.EventArgs) Handles txtPivaProprietario.GotFocus
        YellowColor(txtPivaProprietario)
    End Sub
    Private Sub txtPivaProprietario_LostFocus(ByVal sender As Object,
                                    ByVal e As System.EventArgs) Handles txtPivaProprietario.LostFocus
        txtPivaProprietario.BackColor = Color.AliceBlue
    End Sub
    Private Sub txtTelProprietario_GotFocus(ByVal sender As Object,
                                    ByVal e As System.EventArgs) Handles txtTelProprietario.GotFocus
        YellowColor(txtTelProprietario)
    End Sub
    Private Sub txtTelProprietario_LostFocus(ByVal sender As Object,
                                    ByVal e As System.EventArgs) Handles txtTelProprietario.LostFocus
        txtTelProprietario.BackColor = Color.AliceBlue
    End Sub
    ''' <summary>
    ''' The compiler's name box follows the same pair pattern. Its text is saved only when a carrier
    ''' is present, like every other non-carrier field.
    ''' </summary>
    Private Sub txtNominativoCompilatore_GotFocus(ByVal sender As Object,
                                    ByVal e As System.EventArgs) Handles txtNominativoCompilatore.GotFocus
        YellowColor(txtNominativoCompilatore)
    End Sub
    Private Sub txtNominativoCompilatore_LostFocus(ByVal sender As Object,
                                    ByVal e As System.EventArgs) Handles txtNominativoCompilatore.LostFocus
        txtNominativoCompilatore.BackColor = Color.AliceBlue
    End Sub
    ''' <summary>
    ''' The loading-place handlers are indented differently from the others but behave identically:
    ''' colour changes only, with no validation of address, town, CAP or province.
    ''' </summary>
    Private Sub txtIndirizzoLuogoCarico_GotFocus(ByVal sender As Object,
                                    ByVal e As System.EventArgs) Handles txtIndirizzoLuogoCarico.GotFocus
        YellowColor(txtIndirizzoLuogoCarico)
    End Sub
    Private Sub txtIndirizzoLuogoCarico_LostFocus(ByVal sender As Object,
                                                  ByVal e As System.EventArgs) Handles txtIndirizzoLuogoCarico.LostFocus
        txtIndirizzoLuogoCarico.BackColor = Color.AliceBlue
    End Sub
    Private Sub txtComuneLuogoCarico_GotFocus(ByVal sender As Object,
                                    ByVal e As System.EventArgs) Handles txtComuneLuogoCarico.GotFocus
        YellowColor(txtComuneLuogoCarico)
    End Sub
    Private Sub txtComuneLuogoCarico_LostFocus(ByVal sender As Object,
                                              ByVal e As System.EventArgs) Handles txtComuneLuogoCarico.LostFocus
        txtComuneLuogoCarico.BackColor = Color.AliceBlue
    End Sub
    Private Sub txtCapLuogoCarico_GotFocus(ByVal sender As Object,
                                    ByVal e As System.EventArgs) Handles txtCapLuogoCarico.GotFocus
        YellowColor(txtCapLuogoCarico)
    End Sub
    Private Sub txtCapLuogoCarico_LostFocus(ByVal sender As Object,
                                              ByVal e As System.EventArgs) Handles txtCapLuogoCarico.LostFocus
        txtCapLuogoCarico.BackColor = Color.AliceBlue
    End Sub
    Private Sub txtProvLuogoCarico_GotFocus(ByVal sender As Object,
                                    ByVal e As System.EventArgs) Handles txtProvLuogoCarico.GotFocus
        YellowColor(txtProvLuogoCarico)
    End Sub
    Private Sub txtProvLuogoCarico_LostFocus(ByVal sender As Object,
                                              ByVal e As System.EventArgs) Handles txtProvLuogoCarico.LostFocus
        txtProvLuogoCarico.BackColor = Color.AliceBlue
    End Sub
    ''' <summary>
    ''' Reads the document id, the print flag and every sheet box, and turns each text into a
    ''' trimmed string. It then inserts exactly one row into Tab_SkTrasporto through 39 named
    ''' parameters. Each call adds a new row and never updates or deletes an earlier sheet with the
    ''' same IDDocumento. Nothing is returned: an empty carrier ends the method silently, and parse
    ''' or database errors propagate to the caller.
    ''' </summary>
    Public Sub SQL_RegistraSkTrasporto()
        ' IDDoc is a value-type Integer, so assigning Nothing below gives it 0, not a null. An
        ' empty txtIDDoc is therefore stored as IDDocumento 0. For example, "" becomes 0 and "125"
        ' becomes 125.
        Dim IDDoc As Integer
        If Len2(txtIDDoc.Text) = 0 Then
            IDDoc = Nothing
        Else
            ' Convert.ToInt32 accepts surrounding whitespace and a leading sign. It throws
            ' FormatException for text such as "12a" and OverflowException for values above
            ' 2147483647. Either exception escapes before a connection is created.
            IDDoc = Convert.ToInt32(txtIDDoc.Text)
        End If

        ' The print flag is read outside the carrier test, but it is used only if the insert below
        ' runs.
        Dim StampaSk As Boolean = opzStampaSchedaTrasporto.Checked


        ' Every box is read with the same rule: zero Len2 length gives "", otherwise VB Trim
        ' strips leading and trailing spaces, so "  abc  " becomes "abc". Each variable therefore
        ' ends as a non-Nothing String, and blank fields are stored as empty strings rather than
        ' NULL.
        Dim RagSocVettore As String
        If Len2(txtVettore.Text) = 0 Then
            RagSocVettore = ""
        Else
            RagSocVettore = Trim(txtVettore.Text)
        End If

        Dim IndirizzoVettore As String
        If Len2(txtIndirizzoVettore.Text) = 0 Then
            IndirizzoVettore = ""
        Else
            IndirizzoVettore = Trim(txtIndirizzoVettore.Text)
        End If

        Dim ComuneVettore As String
        If Len2(txtComuneVettore.Text) = 0 Then
            ComuneVettore = ""
        Else
            ComuneVettore = Trim(txtComuneVettore.Text)
        End If

        ' The CAP is kept as text, not converted to a number, so leading zeros typed by the user
        ' survive. Trimming is the only normalisation applied.
        Dim CapVettore As String
        If Len2(txtCapVettore.Text) = 0 Then
            CapVettore = ""
        Else
            CapVettore = Trim(txtCapVettore.Text)
        End If

        Dim PrVettore As String
        If Len2(txtProvinciaVettore.Text) = 0 Then
            PrVettore = ""
        Else
            PrVettore = Trim(txtProvinciaVettore.Text)
        End If

        Dim PivaVettore As String
        If Len2(txtPivaVettore.Text) = 0 Then
            PivaVettore = ""
        Else
            PivaVettore = Trim(txtPivaVettore.Text)
        End If

        ' The carrier fields up to this point are read before the carrier test below, so they are
        ' evaluated even when nothing is saved.
        Dim TelVettore As String
        If Len2(txtTelVettore.Text) = 0 Then
            TelVettore = ""
        Else
            TelVettore = Trim(txtTelVettore.Text)
        End If

        ' Only the carrier name decides whether the sheet is saved. The carrier's address, VAT
        ' number and phone can all be empty and the row is still inserted. When the test fails,
        ' the method ends with no message and no row, so a caller cannot tell a skipped save from
        ' a successful one.
        If Len2(RagSocVettore) <> 0 Then

            ' The client, loader, owner, compiler and place values below use the same
            ' empty-or-trimmed rule. They are read only inside the carrier branch, so they are
            ' never touched when the carrier is empty.
            Dim RagSocCommittente As String
            If Len2(txtRagSocCommittente.Text) = 0 Then
                RagSocCommittente = ""
            Else
                RagSocCommittente = Trim(txtRagSocCommittente.Text)
            End If

            Dim IndirizzoCommittente As String
            If Len2(txtIndirizzoCommittente.Text) = 0 Then
                IndirizzoCommittente = ""
            Else
                IndirizzoCommittente = Trim(txtIndirizzoCommittente.Text)
            End If

            Dim ComuneCommittente As String
            If Len2(txtCOmuneCommittente.Text) = 0 Then
                ComuneCommittente = ""
            Else
                ComuneCommittente = Trim(txtCOmuneCommittente.Text)
            End If

            Dim CapCommittente As String
            If Len2(txtCapCommittente.Text) = 0 Then
                CapCommittente = ""
            Else
                CapCommittente = Trim(txtCapCommittente.Text)
            End If

            Dim PrCommittente As String
            If Len2(txtProvCommittente.Text) = 0 Then
                PrCommittente = ""
            Else
                PrCommittente = Trim(txtProvCommittente.Text)
            End If

            Dim PivaCommittente As String
            If Len2(txtPivaCommittente.Text) = 0 Then
                PivaCommittente = ""
            Else
                PivaCommittente = Trim(txtPivaCommittente.Text)
            End If

            Dim TelCommittente As String
            If Len2(txtTelCommittente.Text) = 0 Then
                TelCommittente = ""
            Else
                TelCommittente = Trim(txtTelCommittente.Text)
            End If

            ' The loader values are stored in the same field order as the client and owner ones:
            ' company name, address, town, CAP, province, VAT number, phone. The INSERT column
            ' list repeats that order for each party.
            Dim RagSocCaricatore As String
            If Len2(txtRagSocCaricatore.Text) = 0 Then
                RagSocCaricatore = ""
            Else
                RagSocCaricatore = Trim(txtRagSocCaricatore.Text)
            End If

            Dim IndirizzoCaricatore As String
            If Len2(txtIndirizzoCaricatore.Text) = 0 Then
                IndirizzoCaricatore = ""
            Else
                IndirizzoCaricatore = Trim(txtIndirizzoCaricatore.Text)
            End If

            Dim ComuneCaricatore As String
            If Len2(txtComuneCaricatore.Text) = 0 Then
                ComuneCaricatore = ""
            Else
                ComuneCaricatore = Trim(txtComuneCaricatore.Text)
            End If

            Dim CapCaricatore As String
            If Len2(txtCapCaricatore.Text) = 0 Then
                CapCaricatore = ""
            Else
                CapCaricatore = Trim(txtCapCaricatore.Text)
            End If

            Dim PrCaricatore As String
            If Len2(txtProvCaricatore.Text) = 0 Then
                PrCaricatore = ""
            Else
                PrCaricatore = Trim(txtProvCaricatore.Text)
            End If

            Dim PivaCaricatore As String
            If Len2(txtPivaCaricatore.Text) = 0 Then
                PivaCaricatore = ""
            Else
                PivaCaricatore = Trim(txtPivaCaricatore.Text)
            End If

            Dim TelCaricatore As String
            If Len2(txtTelCaricatore.Text) = 0 Then
                TelCaricatore = ""
            Else
                TelCaricatore = Trim(txtTelCaricatore.Text)
            End If

            Dim RagSocProprietario As String
            If Len2(txtRagSocProprietario.Text) = 0 Then
                RagSocProprietario = ""
            Else
                RagSocProprietario = Trim(txtRagSocProprietario.Text)
            End If

            Dim IndirizzoProprietario As String
            If Len2(txtIndirizzoProprietario.Text) = 0 Then
                IndirizzoProprietario = ""
            Else
                IndirizzoProprietario = Trim(txtIndirizzoProprietario.Text)
            End If

            Dim ComuneProprietario As String
            If Len2(txtComuneProprietario.Text) = 0 Then
                ComuneProprietario = ""
            Else
                ComuneProprietario = Trim(txtComuneProprietario.Text)
            End If

            Dim CapProprietario As String
            If Len2(txtCapProprietario.Text) = 0 Then
                CapProprietario = ""
            Else
                CapProprietario = Trim(txtCapProprietario.Text)
            End If

            Dim PrProprietario As String
            If Len2(txtProvProprietario.Text) = 0 Then
                PrProprietario = ""
            Else
                PrProprietario = Trim(txtProvProprietario.Text)
            End If

            Dim PivaProprietario As String
            If Len2(txtPivaProprietario.Text) = 0 Then
                PivaProprietario = ""
            Else
                PivaProprietario = Trim(txtPivaProprietario.Text)
            End If

            Dim TelProprietario As String
            If Len2(txtTelProprietario.Text) = 0 Then
                TelProprietario = ""
            Else
                TelProprietario = Trim(txtTelProprietario.Text)
            End If

            ' The compiler has only a name field. It maps to a single column with no address or
            ' tax data.
            Dim NominativoCompilatore As String
            If Len2(txtNominativoCompilatore.Text) = 0 Then
                NominativoCompilatore = ""
            Else
                NominativoCompilatore = Trim(txtNominativoCompilatore.Text)
            End If

            Dim IndirizzoLuogoCarico As String
            If Len2(txtIndirizzoLuogoCarico.Text) = 0 Then
                IndirizzoLuogoCarico = ""
            Else
                IndirizzoLuogoCarico = Trim(txtIndirizzoLuogoCarico.Text)
            End If

            Dim ComuneLuogoCarico As String
            If Len2(txtComuneLuogoCarico.Text) = 0 Then
                ComuneLuogoCarico = ""
            Else
                ComuneLuogoCarico = Trim(txtComuneLuogoCarico.Text)
            End If

            ' The CAP and province variables are declared together, and the province is filled
            ' first. This order does not matter, because each value is bound to its own named
            ' parameter further down.
            Dim CapLuogoCarico As String
            Dim PrLuogoCarico As String

            If Len2(txtProvLuogoCarico.Text) = 0 Then
                PrLuogoCarico = ""
            Else
                PrLuogoCarico = Trim(txtProvLuogoCarico.Text)
            End If

            If Len2(txtCapLuogoCarico.Text) = 0 Then
                CapLuogoCarico = ""
            Else
                CapLuogoCarico = Trim(txtCapLuogoCarico.Text)
            End If

            Dim IndirizzoLuogoScarico As String
            If Len2(txtIndirizzoLuogoScarico.Text) = 0 Then
                IndirizzoLuogoScarico = ""
            Else
                IndirizzoLuogoScarico = Trim(txtIndirizzoLuogoScarico.Text)
            End If

            Dim ComuneLuogoScarico As String
            If Len2(txtComuneLuogoScarico.Text) = 0 Then
                ComuneLuogoScarico = ""
            Else
                ComuneLuogoScarico = Trim(txtComuneLuogoScarico.Text)
            End If

            ' The unloading place mirrors the loading place: address, town, then province before
            ' CAP. It has no phone or VAT fields.
            Dim CapLuogoScarico As String
            Dim PrLuogoScarico As String
            If Len2(txtProvLuogoScarico.Text) = 0 Then
                PrLuogoScarico = ""
            Else
                PrLuogoScarico = Trim(txtProvLuogoScarico.Text)
            End If

            If Len2(txtCapLuogoScarico.Text) = 0 Then
                CapLuogoScarico = ""
            Else
                CapLuogoScarico = Trim(txtCapLuogoScarico.Text)
            End If


            ' The column list and the VALUES list must keep the same length and order, 39 entries
            ' each. Columns pair with placeholders by position, while placeholders pair with the
            ' AddWithValue calls by name. Adding a sheet field therefore means adding a column, a
            ' placeholder and a parameter together. User text never enters this string, only the
            ' parameter values.
            Dim STRINSERIMENTO As String
            STRINSERIMENTO = "INSERT INTO Tab_SkTrasporto ([IDDocumento],[StampaSk],[RagSocVettore],[IndirizzoVettore],[ComuneVettore],[CapVettore],[PrVettore],[PivaVettore], " &
                "[TelVettore],[RagSocCommittente],[IndirizzoCommittente],[ComuneCommittente],[CapCommittente],[PrCommittente],[PivaCommittente], " &
                "[TelCommittente],[RagSocCaricatore],[IndirizzoCaricatore],[ComuneCaricatore],[CapCaricatore],[PrCaricatore],[PivaCaricatore], " &
                "[TelCaricatore],[RagSocProprietario],[IndirizzoProprietario],[ComuneProprietario],[CapProprietario],[PrProprietario],[PivaProprietario], " &
                "[TelProprietario],[NominativoCompilatore],[IndirizzoLuogocarico],[ComuneLuogoCarico],[CapLuogoCarico],[PrLuogocarico], " &
                "[IndirizzoLuogoScarico],[ComuneLuogoScarico],[CapLuogoScarico],[PrLuogoScarico]) VALUES (@IDDocumento, @StampaSk, @RagSocVettore, @IndirizzoVettore, @ComuneVettore, @CapVettore, @PrVettore, @PivaVettore, @TelVettore, " &
                "@RagSocCommittente, @IndirizzoCommittente, @ComuneCommittente, @CapCommittente, @PrCommittente, @PivaCommittente, @TelCommittente, " &
                "@RagSocCaricatore, @IndirizzoCaricatore, @ComuneCaricatore, @CapCaricatore, @PrCaricatore, @PivaCaricatore, @TelCaricatore, " &
                "@RagSocProprietario, @IndirizzoProprietario, @ComuneProprietario, @CapProprietario, @PrProprietario, @PivaProprietario, @TelProprietario, " &
                "@NominativoCompilatore, @IndirizzoLuogocarico, @ComuneLuogoCarico, @CapLuogoCarico, @PrLuogocarico, @IndirizzoLuogoScarico, @ComuneLuogoScarico, @CapLuogoScarico, @PrLuogoScarico) "

            ' Using disposes the connection even when Open or ExecuteNonQuery throws. No exception
            ' is caught in this method, so a failed insert reaches the caller after the connection
            ' is released.
            Using connection As New SqlConnection(strConnServer())
                Dim CommandIns As New SqlCommand(STRINSERIMENTO, connection)
                ' AddWithValue infers the SQL type from the .NET value: Integer becomes int,
                ' Boolean becomes bit, and String becomes nvarchar sized to the value's length.
                ' The column types in Tab_SkTrasporto must accept these conversions, or the server
                ' raises an error at execution.
                CommandIns.Parameters.AddWithValue("@IDDocumento", IDDoc)
                CommandIns.Parameters.AddWithValue("@StampaSk", StampaSk)
                CommandIns.Parameters.AddWithValue("@RagSocVettore", RagSocVettore)
                CommandIns.Parameters.AddWithValue("@IndirizzoVettore", IndirizzoVettore)
                CommandIns.Parameters.AddWithValue("@ComuneVettore", ComuneVettore)
                CommandIns.Parameters.AddWithValue("@CapVettore", CapVettore)
                CommandIns.Parameters.AddWithValue("@PrVettore", PrVettore)
                CommandIns.Parameters.AddWithValue("@PivaVettore", PivaVettore)
                CommandIns.Parameters.AddWithValue("@TelVettore", TelVettore)

                ' The client's seven parameters are added in the same sequence as their columns.
                ' Only name matching is required, but keeping this order makes a missing pair easy
                ' to spot.
                CommandIns.Parameters.AddWithValue("@RagSocCommittente", RagSocCommittente)
                CommandIns.Parameters.AddWithValue("@IndirizzoCommittente", IndirizzoCommittente)
                CommandIns.Parameters.AddWithValue("@ComuneCommittente", ComuneCommittente)
                CommandIns.Parameters.AddWithValue("@CapCommittente", CapCommittente)
                CommandIns.Parameters.AddWithValue("@PrCommittente", PrCommittente)
                CommandIns.Parameters.AddWithValue("@PivaCommittente", PivaCommittente)
                CommandIns.Parameters.AddWithValue("@TelCommittente", TelCommittente)

                CommandIns.Parameters.AddWithValue("@RagSocCaricatore", RagSocCaricatore)
                CommandIns.Parameters.AddWithValue("@IndirizzoCaricatore", IndirizzoCaricatore)
                CommandIns.Parameters.AddWithValue("@ComuneCaricatore", ComuneCaricatore)
                CommandIns.Parameters.AddWithValue("@CapCaricatore", CapCaricatore)
                CommandIns.Parameters.AddWithValue("@PrCaricatore", PrCaricatore)
                CommandIns.Parameters.AddWithValue("@PivaCaricatore", PivaCaricatore)
                CommandIns.Parameters.AddWithValue("@TelCaricatore", TelCaricatore)

                CommandIns.Parameters.AddWithValue("@RagSocProprietario", RagSocProprietario)
                CommandIns.Parameters.AddWithValue("@IndirizzoProprietario", IndirizzoProprietario)
                CommandIns.Parameters.AddWithValue("@ComuneProprietario", ComuneProprietario)
                CommandIns.Parameters.AddWithValue("@CapProprietario", CapProprietario)
                CommandIns.Parameters.AddWithValue("@PrProprietario", PrProprietario)
                CommandIns.Parameters.AddWithValue("@PivaProprietario", PivaProprietario)
                CommandIns.Parameters.AddWithValue("@TelProprietario", TelProprietario)

                ' NominativoCompilatore is bound on its own, matching the single compiler column
                ' between the owner and loading-place groups.
                CommandIns.Parameters.AddWithValue("@NominativoCompilatore", NominativoCompilatore)

                ' The name passed here must match the placeholder spelling in STRINSERIMENTO,
                ' including the lowercase "carico". A placeholder with no matching parameter makes
                ' the statement fail with an undeclared-variable error from the server.
                CommandIns.Parameters.AddWithValue("@IndirizzoLuogocarico", IndirizzoLuogoCarico)
                CommandIns.Parameters.AddWithValue("@ComuneLuogoCarico", ComuneLuogoCarico)
                CommandIns.Parameters.AddWithValue("@CapLuogoCarico", CapLuogoCarico)
                CommandIns.Parameters.AddWithValue("@PrLuogocarico", PrLuogoCarico)

                ' These four parameters close the list. Together with those above they cover all
                ' 39 placeholders, one each.
                CommandIns.Parameters.AddWithValue("@IndirizzoLuogoScarico", IndirizzoLuogoScarico)
                CommandIns.Parameters.AddWithValue("@ComuneLuogoScarico", ComuneLuogoScarico)
                CommandIns.Parameters.AddWithValue("@CapLuogoScarico", CapLuogoScarico)
                CommandIns.Parameters.AddWithValue("@PrLuogoScarico", PrLuogoScarico)


                ' The connection is opened only after every parameter is built, so it stays open
                ' just for the single statement.
                connection.Open()
                ' ExecuteNonQuery returns the number of rows affected. For this single-row INSERT
                ' that count reflects whether the row was written.
                Dim RowsAffected As Integer = CommandIns.ExecuteNonQuery()
                ' The count is only written to the console. It is neither checked nor returned, so
                ' the caller learns of a failure only through an exception.
                Console.WriteLine("RowsAffected: {0}", RowsAffected)

                ' Close is followed by disposal at End Using. Both act on the same connection, and
                ' the second has nothing left to release.
                connection.Close()
            End Using


        End If

    End Sub

End Class
