Imports System.Data.SqlClient

Partial Public Class FormSkIntervento
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inserts one new transport-sheet row built from the current form contents. Every listed
    ''' column gets an explicit value, so blank boxes become empty strings. The statement does no
    ''' existence check, so calling this twice for the same document sends two inserts with the same
    ''' IDDocumento.
    ''' </summary>
    Sub SQL_RegistraSkTrasporto()

        Dim xIDDocumento As Integer
        ' An empty box gives 0, which is stored as IDDocumento. Otherwise Convert.ToInt32 parses
        ' the text, and surrounding whitespace is accepted, so " 42 " gives 42. It throws
        ' FormatException on "42a" and OverflowException on "3000000000". Any such exception
        ' leaves the method before a connection exists, so nothing is written.
        If Len2(Me.txtIDDoc.Text) = 0 Then
            xIDDocumento = 0
        Else
            xIDDocumento = Convert.ToInt32(Me.txtIDDoc.Text)
        End If

        Dim xStampaSk As Boolean
        ' AddWithValue sends this Boolean as a SQL bit, so an unchecked box stores false.
        xStampaSk = Me.opzStampaSchedaTrasporto.Checked

        Dim xRagSocVettore As String
        ' Every text field follows this pattern. When Len2 reports zero length the value is an
        ' empty string; otherwise Trim strips leading and trailing spaces, so "  ABC  " is saved
        ' as "ABC". Both branches assign a string, so no string parameter below receives Nothing.
        If Len2(Me.txtVettore.Text) = 0 Then
            xRagSocVettore = ""
        Else
            xRagSocVettore = Trim(Me.txtVettore.Text)
        End If

        Dim xIndirizzoVettore As String
        If Len2(Me.txtIndirizzoVettore.Text) = 0 Then
            xIndirizzoVettore = ""
        Else
            xIndirizzoVettore = Trim(Me.txtIndirizzoVettore.Text)
        End If

        Dim xComuneVettore As String
        If Len2(Me.txtComuneVettore.Text) = 0 Then
            xComuneVettore = ""
        Else
            xComuneVettore = Trim(Me.txtComuneVettore.Text)
        End If

        Dim xCapVettore As String
        If Len2(Me.txtCapVettore.Text) = 0 Then
            xCapVettore = ""
        Else
            xCapVettore = Trim(Me.txtCapVettore.Text)
        End If

        Dim xPrVettore As String
        ' The box name says Provincia, but the value is bound to @PrVettore.
        If Len2(Me.txtProvinciaVettore.Text) = 0 Then
            xPrVettore = ""
        Else
            xPrVettore = Trim(Me.txtProvinciaVettore.Text)
        End If

        Dim xPivaVettore As String
        If Len2(Me.txtPivaVettore.Text) = 0 Then
            xPivaVettore = ""
        Else
            xPivaVettore = Trim(Me.txtPivaVettore.Text)
        End If

        Dim xTelVettore As String
        If Len2(Me.txtTelVettore.Text) = 0 Then
            xTelVettore = ""
        Else
            xTelVettore = Trim(Me.txtTelVettore.Text)
        End If

        Dim xRagSocCommittente As String
        ' The client block starts here and repeats the carrier's seven fields in the same order as
        ' the column list of the insert.
        If Len2(Me.txtRagSocCommittente.Text) = 0 Then
            xRagSocCommittente = ""
        Else
            xRagSocCommittente = Trim(Me.txtRagSocCommittente.Text)
        End If

        Dim xIndirizzoCommittente As String
        If Len2(Me.txtIndirizzoCommittente.Text) = 0 Then
            xIndirizzoCommittente = ""
        Else
            xIndirizzoCommittente = Trim(Me.txtIndirizzoCommittente.Text)
        End If

        Dim xComuneCommittente As String
        ' This is the case-variant control name declared above; it reads the same text box as any
        ' other casing would.
        If Len2(Me.txtCOmuneCommittente.Text) = 0 Then
            xComuneCommittente = ""
        Else
            xComuneCommittente = Trim(Me.txtCOmuneCommittente.Text)
        End If

        Dim xCapCommittente As String
        If Len2(Me.txtCapCommittente.Text) = 0 Then
            xCapCommittente = ""
        Else
            xCapCommittente = Trim(Me.txtCapCommittente.Text)
        End If

        Dim xPrCommittente As String
        If Len2(Me.txtProvCommittente.Text) = 0 Then
            xPrCommittente = ""
        Else
            xPrCommittente = Trim(Me.txtProvCommittente.Text)
        End If

        Dim xPivaCommittente As String
        If Len2(Me.txtPivaCommittente.Text) = 0 Then
            xPivaCommittente = ""
        Else
            xPivaCommittente = Trim(Me.txtPivaCommittente.Text)
        End If

        Dim xTelCommittente As String
        If Len2(Me.txtTelCommittente.Text) = 0 Then
            xTelCommittente = ""
        Else
            xTelCommittente = Trim(Me.txtTelCommittente.Text)
        End If

        Dim xRagSocCaricatore As String
        ' The loader block has the same seven fields as the carrier and client, each handled the
        ' same way.
        If Len2(Me.txtRagSocCaricatore.Text) = 0 Then
            xRagSocCaricatore = ""
        Else
            xRagSocCaricatore = Trim(Me.txtRagSocCaricatore.Text)
        End If

        Dim xIndirizzoCaricatore As String
        If Len2(Me.txtIndirizzoCaricatore.Text) = 0 Then
            xIndirizzoCaricatore = ""
        Else
            xIndirizzoCaricatore = Trim(Me.txtIndirizzoCaricatore.Text)
        End If

        Dim xComuneCaricatore As String
        If Len2(Me.txtComuneCaricatore.Text) = 0 Then
            xComuneCaricatore = ""
        Else
            xComuneCaricatore = Trim(Me.txtComuneCaricatore.Text)
        End If

        Dim xCapCaricatore As String
        If Len2(Me.txtCapCaricatore.Text) = 0 Then
            xCapCaricatore = ""
        Else
            xCapCaricatore = Trim(Me.txtCapCaricatore.Text)
        End If

        Dim xPrCaricatore As String
        If Len2(Me.txtProvCaricatore.Text) = 0 Then
            xPrCaricatore = ""
        Else
            xPrCaricatore = Trim(Me.txtProvCaricatore.Text)
        End If

        Dim xPivaCaricatore As String
        If Len2(Me.txtPivaCaricatore.Text) = 0 Then
            xPivaCaricatore = ""
        Else
            xPivaCaricatore = Trim(Me.txtPivaCaricatore.Text)
        End If

        Dim xTelCaricatore As String
        If Len2(Me.txtTelCaricatore.Text) = 0 Then
            xTelCaricatore = ""
        Else
            xTelCaricatore = Trim(Me.txtTelCaricatore.Text)
        End If

        Dim xRagSocProprietario As String
        ' The owner block is the last party with the full seven fields; the places that follow
        ' have no name, VAT or phone entries.
        If Len2(Me.txtRagSocProprietario.Text) = 0 Then
            xRagSocProprietario = ""
        Else
            xRagSocProprietario = Trim(Me.txtRagSocProprietario.Text)
        End If

        Dim xIndirizzoProprietario As String
        If Len2(Me.txtIndirizzoProprietario.Text) = 0 Then
            xIndirizzoProprietario = ""
        Else
            xIndirizzoProprietario = Trim(Me.txtIndirizzoProprietario.Text)
        End If

        Dim xComuneProprietario As String
        If Len2(Me.txtComuneProprietario.Text) = 0 Then
            xComuneProprietario = ""
        Else
            xComuneProprietario = Trim(Me.txtComuneProprietario.Text)
        End If

        Dim xCapProprietario As String
        If Len2(Me.txtCapProprietario.Text) = 0 Then
            xCapProprietario = ""
        Else
            xCapProprietario = Trim(Me.txtCapProprietario.Text)
        End If

        Dim xPrProprietario As String
        If Len2(Me.txtProvProprietario.Text) = 0 Then
            xPrProprietario = ""
        Else
            xPrProprietario = Trim(Me.txtProvProprietario.Text)
        End If

        Dim xPivaProprietario As String
        If Len2(Me.txtPivaProprietario.Text) = 0 Then
            xPivaProprietario = ""
        Else
            xPivaProprietario = Trim(Me.txtPivaProprietario.Text)
        End If

        Dim xTelProprietario As String
        If Len2(Me.txtTelProprietario.Text) = 0 Then
            xTelProprietario = ""
        Else
            xTelProprietario = Trim(Me.txtTelProprietario.Text)
        End If

        Dim xNominativoCompilatore As String
        ' The compiler's name is a single free-text field, stored trimmed like the others.
        If Len2(Me.txtNominativoCompilatore.Text) = 0 Then
            xNominativoCompilatore = ""
        Else
            xNominativoCompilatore = Trim(Me.txtNominativoCompilatore.Text)
        End If

        Dim xIndirizzoLuogoCarico As String
        ' The loading place has only four parts, read from its own boxes and not copied from any
        ' party's address.
        If Len2(Me.txtIndirizzoLuogoCarico.Text) = 0 Then
            xIndirizzoLuogoCarico = ""
        Else
            xIndirizzoLuogoCarico = Trim(Me.txtIndirizzoLuogoCarico.Text)
        End If

        Dim xComuneLuogoCarico As String
        If Len2(Me.txtComuneLuogoCarico.Text) = 0 Then
            xComuneLuogoCarico = ""
        Else
            xComuneLuogoCarico = Trim(Me.txtComuneLuogoCarico.Text)
        End If

        ' Cap is declared before Pr but assigned after it. The two reads are independent, so their
        ' order has no effect, and both variables are set on every path before they are bound.
        Dim xCapLuogoCarico As String
        Dim xPrLuogoCarico As String
        If Len2(Me.txtProvLuogoCarico.Text) = 0 Then
            xPrLuogoCarico = ""
        Else
            xPrLuogoCarico = Trim(Me.txtProvLuogoCarico.Text)
        End If

        If Len2(Me.txtCapLuogoCarico.Text) = 0 Then
            xCapLuogoCarico = ""
        Else
            xCapLuogoCarico = Trim(Me.txtCapLuogoCarico.Text)
        End If

        Dim xIndirizzoLuogoScarico As String
        ' The unloading place uses the same four-part layout as the loading place.
        If Len2(Me.txtIndirizzoLuogoScarico.Text) = 0 Then
            xIndirizzoLuogoScarico = ""
        Else
            xIndirizzoLuogoScarico = Trim(Me.txtIndirizzoLuogoScarico.Text)
        End If

        Dim xComuneLuogoScarico As String
        If Len2(Me.txtComuneLuogoScarico.Text) = 0 Then
            xComuneLuogoScarico = ""
        Else
            xComuneLuogoScarico = Trim(Me.txtComuneLuogoScarico.Text)
        End If

        ' Same declaration order as the loading place: province first, then postal code.
        Dim xCapLuogoScarico As String
        Dim xPrLuogoScarico As String
        If Len2(Me.txtProvLuogoScarico.Text) = 0 Then
            xPrLuogoScarico = ""
        Else
            xPrLuogoScarico = Trim(Me.txtProvLuogoScarico.Text)
        End If

        If Len2(Me.txtCapLuogoScarico.Text) = 0 Then
            xCapLuogoScarico = ""
        Else
            xCapLuogoScarico = Trim(Me.txtCapLuogoScarico.Text)
        End If

        ' *************** INSERIMENTO VOCE IN ARCHIVIO 
        Dim cmdText As String = "INSERT INTO Tab_SkTrasporto " &
              "([IDDocumento],[StampaSk],[RagSocVettore],[IndirizzoVettore],[ComuneVettore],[CapVettore],[PrVettore],[PivaVettore], " &
              "[TelVettore],[RagSocCommittente],[IndirizzoCommittente],[ComuneCommittente],[CapCommittente],[PrCommittente],[PivaCommittente], " &
              "[TelCommittente],[RagSocCaricatore],[IndirizzoCaricatore],[ComuneCaricatore],[CapCaricatore],[PrCaricatore],[PivaCaricatore], " &
              "[TelCaricatore],[RagSocProprietario],[IndirizzoProprietario],[ComuneProprietario],[CapProprietario],[PrProprietario],[PivaProprietario], " &
              "[TelProprietario],[NominativoCompilatore],[IndirizzoLuogocarico],[ComuneLuogoCarico],[CapLuogoCarico],[PrLuogocarico], " &
              "[IndirizzoLuogoScarico],[ComuneLuogoScarico],[CapLuogoScarico],[PrLuogoScarico]) " &
              "VALUES (@IDDocumento, @StampaSk, @RagSocVettore, @IndirizzoVettore, @ComuneVettore, @CapVettore, @PrVettore, @PivaVettore, " &
              "@TelVettore, @RagSocCommittente, @IndirizzoCommittente, @ComuneCommittente, @CapCommittente, @PrCommittente, @PivaCommittente, " &
              "@TelCommittente, @RagSocCaricatore, @IndirizzoCaricatore, @ComuneCaricatore, @CapCaricatore, @PrCaricatore, @PivaCaricatore, " &
              "@TelCaricatore, @RagSocProprietario, @IndirizzoProprietario, @ComuneProprietario, @CapProprietario, @PrProprietario, @PivaProprietario, " &
              "@TelProprietario, @NominativoCompilatore, @IndirizzoLuogocarico, @ComuneLuogoCarico, @CapLuogoCarico, @PrLuogocarico, " &
              "@IndirizzoLuogoScarico, @ComuneLuogoScarico, @CapLuogoScarico, @PrLuogoScarico) "
        ' In the insert text, the column list and the VALUES list are matched by position. Adding
        ' a column in one list but not at the same place in the other stores values in the wrong
        ' columns, or fails if the counts differ. Every @name in the text also needs a parameter
        ' added below, or execution fails with an undeclared-variable error. The connection string
        ' is read on each call, and Using disposes the connection even when an exception is
        ' thrown.
        Using cn As New SqlConnection(DB_connessione.strConnServer)
            Dim cmd As New SqlCommand(cmdText, cn)
            ' SqlClient binds parameters by name, not by position, so the order of these calls
            ' does not matter, but each spelling must match its placeholder. AddWithValue infers
            ' the SQL type from the .NET value: Integer becomes int, Boolean becomes bit, and
            ' String becomes nvarchar.
            cmd.Parameters.AddWithValue("@IDDocumento", xIDDocumento)
            cmd.Parameters.AddWithValue("@StampaSk", xStampaSk)
            cmd.Parameters.AddWithValue("@RagSocVettore", xRagSocVettore)
            cmd.Parameters.AddWithValue("@IndirizzoVettore", xIndirizzoVettore)
            cmd.Parameters.AddWithValue("@ComuneVettore", xComuneVettore)
            cmd.Parameters.AddWithValue("@CapVettore", xCapVettore)
            cmd.Parameters.AddWithValue("@PrVettore", xPrVettore)
            cmd.Parameters.AddWithValue("@PivaVettore", xPivaVettore)
            cmd.Parameters.AddWithValue("@TelVettore", xTelVettore)
            cmd.Parameters.AddWithValue("@RagSocCommittente", xRagSocCommittente)
            cmd.Parameters.AddWithValue("@IndirizzoCommittente", xIndirizzoCommittente)
            cmd.Parameters.AddWithValue("@ComuneCommittente", xComuneCommittente)
            cmd.Parameters.AddWithValue("@CapCommittente", xCapCommittente)
            cmd.Parameters.AddWithValue("@PrCommittente", xPrCommittente)
            cmd.Parameters.AddWithValue("@PivaCommittente", xPivaCommittente)
            cmd.Parameters.AddWithValue("@TelCommittente", xTelCommittente)
            cmd.Parameters.AddWithValue("@RagSocCaricatore", xRagSocCaricatore)
            cmd.Parameters.AddWithValue("@IndirizzoCaricatore", xIndirizzoCaricatore)
            cmd.Parameters.AddWithValue("@ComuneCaricatore", xComuneCaricatore)
            cmd.Parameters.AddWithValue("@CapCaricatore", xCapCaricatore)
            cmd.Parameters.AddWithValue("@PrCaricatore", xPrCaricatore)
            cmd.Parameters.AddWithValue("@PivaCaricatore", xPivaCaricatore)
            cmd.Parameters.AddWithValue("@TelCaricatore", xTelCaricatore)
            cmd.Parameters.AddWithValue("@RagSocProprietario", xRagSocProprietario)
            cmd.Parameters.AddWithValue("@IndirizzoProprietario", xIndirizzoProprietario)
            cmd.Parameters.AddWithValue("@ComuneProprietario", xComuneProprietario)
            cmd.Parameters.AddWithValue("@CapProprietario", xCapProprietario)
            cmd.Parameters.AddWithValue("@PrProprietario", xPrProprietario)
            cmd.Parameters.AddWithValue("@PivaProprietario", xPivaProprietario)
            cmd.Parameters.AddWithValue("@TelProprietario", xTelProprietario)
            cmd.Parameters.AddWithValue("@NominativoCompilatore", xNominativoCompilatore)
            ' The local variable has a capital C while the parameter and placeholder use
            ' lower-case c. Only the parameter name must match the SQL text, and here both use the
            ' same spelling.
            cmd.Parameters.AddWithValue("@IndirizzoLuogocarico", xIndirizzoLuogoCarico)
            cmd.Parameters.AddWithValue("@ComuneLuogoCarico", xComuneLuogoCarico)
            cmd.Parameters.AddWithValue("@CapLuogoCarico", xCapLuogoCarico)
            cmd.Parameters.AddWithValue("@PrLuogocarico", xPrLuogoCarico)
            cmd.Parameters.AddWithValue("@IndirizzoLuogoScarico", xIndirizzoLuogoScarico)
            cmd.Parameters.AddWithValue("@ComuneLuogoScarico", xComuneLuogoScarico)
            cmd.Parameters.AddWithValue("@CapLuogoScarico", xCapLuogoScarico)
            cmd.Parameters.AddWithValue("@PrLuogoScarico", xPrLuogoScarico)
            ' The connection is opened only after every form value is read and every parameter
            ' added, so it stays open just for the single statement.
            cn.Open()
            ' ExecuteNonQuery returns the row count reported by the server. A constraint or
            ' conversion error raises SqlException, which is not caught here, so it reaches the
            ' caller after Using has released the connection.
            Dim rowsAffected As Integer = cmd.ExecuteNonQuery()
            ' The count is only written to the console and the method returns nothing, so a caller
            ' cannot learn from this method whether a row was written.
            Console.WriteLine("RowsAffected: {0}", rowsAffected)
            ' Using also closes the connection on exit. This call closes it right after the
            ' insert, and the later Dispose on an already closed connection does no further work.
            cn.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Overwrites the stored sheet for the document number in txtIDDoc with the current form
    ''' contents. Every column is set, so clearing a box clears the stored value to an empty string
    ''' rather than leaving it unchanged. If no row has that IDDocumento, nothing is written and no
    ''' row is created. If several rows share it, all get the same values.
    ''' </summary>
    Sub SQL_ModificaSkTrasporto()

        Dim xIDDocumento As Integer
        ' With an empty box the number becomes 0, so the update targets rows whose IDDocumento is
        ' 0. Bad text throws before any database work, just as in the insert.
        If Len2(Me.txtIDDoc.Text) = 0 Then
            xIDDocumento = 0
        Else
            xIDDocumento = Convert.ToInt32(Me.txtIDDoc.Text)
        End If

        Dim xStampaSk As Boolean
        ' Saving with the box cleared sets StampaSk back to false on the stored sheet.
        xStampaSk = Me.opzStampaSchedaTrasporto.Checked

        Dim xRagSocVettore As String
        ' Text fields are normalised exactly as in SQL_RegistraSkTrasporto, so the same form gives
        ' the same stored values whichever method saves it. A change to this handling must be made
        ' in both methods.
        If Len2(Me.txtVettore.Text) = 0 Then
            xRagSocVettore = ""
        Else
            xRagSocVettore = Trim(Me.txtVettore.Text)
        End If

        Dim xIndirizzoVettore As String
        If Len2(Me.txtIndirizzoVettore.Text) = 0 Then
            xIndirizzoVettore = ""
        Else
            xIndirizzoVettore = Trim(Me.txtIndirizzoVettore.Text)
        End If

        Dim xComuneVettore As String
        If Len2(Me.txtComuneVettore.Text) = 0 Then
            xComuneVettore = ""
        Else
            xComuneVettore = Trim(Me.txtComuneVettore.Text)
        End If

        Dim xCapVettore As String
        If Len2(Me.txtCapVettore.Text) = 0 Then
            xCapVettore = ""
        Else
            xCapVettore = Trim(Me.txtCapVettore.Text)
        End If

        Dim xPrVettore As String
        ' The province box named Provincia is mapped to @PrVettore here too.
        If Len2(Me.txtProvinciaVettore.Text) = 0 Then
            xPrVettore = ""
        Else
            xPrVettore = Trim(Me.txtProvinciaVettore.Text)
        End If

        Dim xPivaVettore As String
        If Len2(Me.txtPivaVettore.Text) = 0 Then
            xPivaVettore = ""
        Else
            xPivaVettore = Trim(Me.txtPivaVettore.Text)
        End If

        Dim xTelVettore As String
        If Len2(Me.txtTelVettore.Text) = 0 Then
            xTelVettore = ""
        Else
            xTelVettore = Trim(Me.txtTelVettore.Text)
        End If

        Dim xRagSocCommittente As String
        ' The client fields are overwritten as a block, so editing one of them still rewrites all
        ' seven columns.
        If Len2(Me.txtRagSocCommittente.Text) = 0 Then
            xRagSocCommittente = ""
        Else
            xRagSocCommittente = Trim(Me.txtRagSocCommittente.Text)
        End If

        Dim xIndirizzoCommittente As String
        If Len2(Me.txtIndirizzoCommittente.Text) = 0 Then
            xIndirizzoCommittente = ""
        Else
            xIndirizzoCommittente = Trim(Me.txtIndirizzoCommittente.Text)
        End If

        Dim xComuneCommittente As String
        If Len2(Me.txtCOmuneCommittente.Text) = 0 Then
            xComuneCommittente = ""
        Else
            xComuneCommittente = Trim(Me.txtCOmuneCommittente.Text)
        End If

        Dim xCapCommittente As String
        If Len2(Me.txtCapCommittente.Text) = 0 Then
            xCapCommittente = ""
        Else
            xCapCommittente = Trim(Me.txtCapCommittente.Text)
        End If

        Dim xPrCommittente As String
        If Len2(Me.txtProvCommittente.Text) = 0 Then
            xPrCommittente = ""
        Else
            xPrCommittente = Trim(Me.txtProvCommittente.Text)
        End If

        Dim xPivaCommittente As String
        If Len2(Me.txtPivaCommittente.Text) = 0 Then
            xPivaCommittente = ""
        Else
            xPivaCommittente = Trim(Me.txtPivaCommittente.Text)
        End If

        Dim xTelCommittente As String
        If Len2(Me.txtTelCommittente.Text) = 0 Then
            xTelCommittente = ""
        Else
            xTelCommittente = Trim(Me.txtTelCommittente.Text)
        End If

        Dim xRagSocCaricatore As String
        ' Loader fields follow the same overwrite rule as the client fields.
        If Len2(Me.txtRagSocCaricatore.Text) = 0 Then
            xRagSocCaricatore = ""
        Else
            xRagSocCaricatore = Trim(Me.txtRagSocCaricatore.Text)
        End If

        Dim xIndirizzoCaricatore As String
        If Len2(Me.txtIndirizzoCaricatore.Text) = 0 Then
            xIndirizzoCaricatore = ""
        Else
            xIndirizzoCaricatore = Trim(Me.txtIndirizzoCaricatore.Text)
        End If

        Dim xComuneCaricatore As String
        If Len2(Me.txtComuneCaricatore.Text) = 0 Then
            xComuneCaricatore = ""
        Else
            xComuneCaricatore = Trim(Me.txtComuneCaricatore.Text)
        End If

        Dim xCapCaricatore As String
        If Len2(Me.txtCapCaricatore.Text) = 0 Then
            xCapCaricatore = ""
        Else
            xCapCaricatore = Trim(Me.txtCapCaricatore.Text)
        End If

        Dim xPrCaricatore As String
        If Len2(Me.txtProvCaricatore.Text) = 0 Then
            xPrCaricatore = ""
        Else
            xPrCaricatore = Trim(Me.txtProvCaricatore.Text)
        End If

        Dim xPivaCaricatore As String
        If Len2(Me.txtPivaCaricatore.Text) = 0 Then
            xPivaCaricatore = ""
        Else
            xPivaCaricatore = Trim(Me.txtPivaCaricatore.Text)
        End If

        Dim xTelCaricatore As String
        If Len2(Me.txtTelCaricatore.Text) = 0 Then
            xTelCaricatore = ""
        Else
            xTelCaricatore = Trim(Me.txtTelCaricatore.Text)
        End If

        Dim xRagSocProprietario As String
        ' Owner fields are rewritten from the boxes in the same way; an empty box replaces any
        ' stored text with an empty string.
        If Len2(Me.txtRagSocProprietario.Text) = 0 Then
            xRagSocProprietario = ""
        Else
            xRagSocProprietario = Trim(Me.txtRagSocProprietario.Text)
        End If

        Dim xIndirizzoProprietario As String
        If Len2(Me.txtIndirizzoProprietario.Text) = 0 Then
            xIndirizzoProprietario = ""
        Else
            xIndirizzoProprietario = Trim(Me.txtIndirizzoProprietario.Text)
        End If

        Dim xComuneProprietario As String
        If Len2(Me.txtComuneProprietario.Text) = 0 Then
            xComuneProprietario = ""
        Else
            xComuneProprietario = Trim(Me.txtComuneProprietario.Text)
        End If

        Dim xCapProprietario As String
        If Len2(Me.txtCapProprietario.Text) = 0 Then
            xCapProprietario = ""
        Else
            xCapProprietario = Trim(Me.txtCapProprietario.Text)
        End If

        Dim xPrProprietario As String
        If Len2(Me.txtProvProprietario.Text) = 0 Then
            xPrProprietario = ""
        Else
            xPrProprietario = Trim(Me.txtProvProprietario.Text)
        End If

        Dim xPivaProprietario As String
        If Len2(Me.txtPivaProprietario.Text) = 0 Then
            xPivaProprietario = ""
        Else
            xPivaProprietario = Trim(Me.txtPivaProprietario.Text)
        End If

        Dim xTelProprietario As String
        If Len2(Me.txtTelProprietario.Text) = 0 Then
            xTelProprietario = ""
        Else
            xTelProprietario = Trim(Me.txtTelProprietario.Text)
        End If

        Dim xNominativoCompilatore As String
        ' The name currently in the box replaces the stored compiler's name on every update.
        If Len2(Me.txtNominativoCompilatore.Text) = 0 Then
            xNominativoCompilatore = ""
        Else
            xNominativoCompilatore = Trim(Me.txtNominativoCompilatore.Text)
        End If

        Dim xIndirizzoLuogoCarico As String
        If Len2(Me.txtIndirizzoLuogoCarico.Text) = 0 Then
            xIndirizzoLuogoCarico = ""
        Else
            xIndirizzoLuogoCarico = Trim(Me.txtIndirizzoLuogoCarico.Text)
        End If

        Dim xComuneLuogoCarico As String
        If Len2(Me.txtComuneLuogoCarico.Text) = 0 Then
            xComuneLuogoCarico = ""
        Else
            xComuneLuogoCarico = Trim(Me.txtComuneLuogoCarico.Text)
        End If

        ' As in the insert, Pr is read before Cap; both are assigned on every path before binding.
        Dim xCapLuogoCarico As String
        Dim xPrLuogoCarico As String
        If Len2(Me.txtProvLuogoCarico.Text) = 0 Then
            xPrLuogoCarico = ""
        Else
            xPrLuogoCarico = Trim(Me.txtProvLuogoCarico.Text)
        End If

        If Len2(Me.txtCapLuogoCarico.Text) = 0 Then
            xCapLuogoCarico = ""
        Else
            xCapLuogoCarico = Trim(Me.txtCapLuogoCarico.Text)
        End If

        Dim xIndirizzoLuogoScarico As String
        If Len2(Me.txtIndirizzoLuogoScarico.Text) = 0 Then
            xIndirizzoLuogoScarico = ""
        Else
            xIndirizzoLuogoScarico = Trim(Me.txtIndirizzoLuogoScarico.Text)
        End If

        Dim xComuneLuogoScarico As String
        If Len2(Me.txtComuneLuogoScarico.Text) = 0 Then
            xComuneLuogoScarico = ""
        Else
            xComuneLuogoScarico = Trim(Me.txtComuneLuogoScarico.Text)
        End If

        ' Same declaration order for the unloading place; both values reach their parameters
        ' whatever the order.
        Dim xCapLuogoScarico As String
        Dim xPrLuogoScarico As String
        If Len2(Me.txtProvLuogoScarico.Text) = 0 Then
            xPrLuogoScarico = ""
        Else
            xPrLuogoScarico = Trim(Me.txtProvLuogoScarico.Text)
        End If

        If Len2(Me.txtCapLuogoScarico.Text) = 0 Then
            xCapLuogoScarico = ""
        Else
            xCapLuogoScarico = Trim(Me.txtCapLuogoScarico.Text)
        End If

        ' In the update text, SET [IDDocumento] writes back the same value the WHERE clause
        ' matched, so the key never changes through this statement. The spaces before SET and
        ' WHERE keep the joined pieces apart: without the one before WHERE, the text would read
        ' @PrLuogoScaricoWHERE, an undeclared variable. Each SET line starts with a comma, so a
        ' line can be added or removed without editing its neighbours.
        Dim cmdText As String = "UPDATE Tab_SkTrasporto" &
              " SET [IDDocumento] = @IDDocumento " &
              ",[StampaSk] = @StampaSk " &
              ",[RagSocVettore] = @RagSocVettore " &
              ",[IndirizzoVettore] = @IndirizzoVettore " &
              ",[ComuneVettore] = @ComuneVettore " &
              ",[CapVettore] = @CapVettore " &
              ",[PrVettore] = @PrVettore " &
              ",[PivaVettore] = @PivaVettore " &
              ",[TelVettore] = @TelVettore " &
              ",[RagSocCommittente] = @RagSocCommittente " &
              ",[IndirizzoCommittente] = @IndirizzoCommittente " &
              ",[ComuneCommittente] = @ComuneCommittente " &
              ",[CapCommittente] = @CapCommittente " &
              ",[PrCommittente] = @PrCommittente " &
              ",[PivaCommittente] = @PivaCommittente " &
              ",[TelCommittente] = @TelCommittente " &
              ",[RagSocCaricatore] = @RagSocCaricatore " &
              ",[IndirizzoCaricatore] = @IndirizzoCaricatore " &
              ",[ComuneCaricatore] = @ComuneCaricatore " &
              ",[CapCaricatore] = @CapCaricatore " &
              ",[PrCaricatore] = @PrCaricatore " &
              ",[PivaCaricatore] = @PivaCaricatore " &
              ",[TelCaricatore] = @TelCaricatore " &
              ",[RagSocProprietario] = @RagSocProprietario " &
              ",[IndirizzoProprietario] = @IndirizzoProprietario " &
              ",[ComuneProprietario] = @ComuneProprietario " &
              ",[CapProprietario] = @CapProprietario " &
              ",[PrProprietario] = @PrProprietario " &
              ",[PivaProprietario] = @PivaProprietario " &
              ",[TelProprietario] = @TelProprietario " &
              ",[NominativoCompilatore] = @NominativoCompilatore " &
              ",[IndirizzoLuogocarico] = @IndirizzoLuogocarico " &
              ",[ComuneLuogoCarico] = @ComuneLuogoCarico " &
              ",[CapLuogoCarico] = @CapLuogoCarico " &
              ",[PrLuogocarico] = @PrLuogocarico " &
              ",[IndirizzoLuogoScarico] = @IndirizzoLuogoScarico " &
              ",[ComuneLuogoScarico] = @ComuneLuogoScarico " &
              ",[CapLuogoScarico] = @CapLuogoScarico " &
              ",[PrLuogoScarico] = @PrLuogoScarico" &
              " WHERE IDDocumento = @IDDocumento"
        ' Each call makes a new connection and relies on Using alone to close and dispose it,
        ' including when the update throws.
        Using cn As New SqlConnection(DB_connessione.strConnServer)
            Dim cmd As New SqlCommand(cmdText, cn)
            ' @IDDocumento appears twice in the SQL text but needs only one parameter, and both
            ' places receive the same value.
            cmd.Parameters.AddWithValue("@IDDocumento", xIDDocumento)
            cmd.Parameters.AddWithValue("@StampaSk", xStampaSk)
            cmd.Parameters.AddWithValue("@RagSocVettore", xRagSocVettore)
            cmd.Parameters.AddWithValue("@IndirizzoVettore", xIndirizzoVettore)
            cmd.Parameters.AddWithValue("@ComuneVettore", xComuneVettore)
            cmd.Parameters.AddWithValue("@CapVettore", xCapVettore)
            cmd.Parameters.AddWithValue("@PrVettore", xPrVettore)
            cmd.Parameters.AddWithValue("@PivaVettore", xPivaVettore)
            cmd.Parameters.AddWithValue("@TelVettore", xTelVettore)
            cmd.Parameters.AddWithValue("@RagSocCommittente", xRagSocCommittente)
            cmd.Parameters.AddWithValue("@IndirizzoCommittente", xIndirizzoCommittente)
            cmd.Parameters.AddWithValue("@ComuneCommittente", xComuneCommittente)
            cmd.Parameters.AddWithValue("@CapCommittente", xCapCommittente)
            cmd.Parameters.AddWithValue("@PrCommittente", xPrCommittente)
            cmd.Parameters.AddWithValue("@PivaCommittente", xPivaCommittente)
            cmd.Parameters.AddWithValue("@TelCommittente", xTelCommittente)
            cmd.Parameters.AddWithValue("@RagSocCaricatore", xRagSocCaricatore)
            cmd.Parameters.AddWithValue("@IndirizzoCaricatore", xIndirizzoCaricatore)
            cmd.Parameters.AddWithValue("@ComuneCaricatore", xComuneCaricatore)
            cmd.Parameters.AddWithValue("@CapCaricatore", xCapCaricatore)
            cmd.Parameters.AddWithValue("@PrCaricatore", xPrCaricatore)
            cmd.Parameters.AddWithValue("@PivaCaricatore", xPivaCaricatore)
            cmd.Parameters.AddWithValue("@TelCaricatore", xTelCaricatore)
            cmd.Parameters.AddWithValue("@RagSocProprietario", xRagSocProprietario)
            cmd.Parameters.AddWithValue("@IndirizzoProprietario", xIndirizzoProprietario)
            cmd.Parameters.AddWithValue("@ComuneProprietario", xComuneProprietario)
            cmd.Parameters.AddWithValue("@CapProprietario", xCapProprietario)
            cmd.Parameters.AddWithValue("@PrProprietario", xPrProprietario)
            cmd.Parameters.AddWithValue("@PivaProprietario", xPivaProprietario)
            cmd.Parameters.AddWithValue("@TelProprietario", xTelProprietario)
            cmd.Parameters.AddWithValue("@NominativoCompilatore", xNominativoCompilatore)
            cmd.Parameters.AddWithValue("@IndirizzoLuogocarico", xIndirizzoLuogoCarico)
            cmd.Parameters.AddWithValue("@ComuneLuogoCarico", xComuneLuogoCarico)
            cmd.Parameters.AddWithValue("@CapLuogoCarico", xCapLuogoCarico)
            cmd.Parameters.AddWithValue("@PrLuogocarico", xPrLuogoCarico)
            cmd.Parameters.AddWithValue("@IndirizzoLuogoScarico", xIndirizzoLuogoScarico)
            cmd.Parameters.AddWithValue("@ComuneLuogoScarico", xComuneLuogoScarico)
            cmd.Parameters.AddWithValue("@CapLuogoScarico", xCapLuogoScarico)
            cmd.Parameters.AddWithValue("@PrLuogoScarico", xPrLuogoScarico)
            ' Opening happens after all parameters are bound, so form-reading errors never reach
            ' the server.
            cn.Open()
            ' The count is the number of rows matched by the WHERE clause: 0 means no sheet exists
            ' yet for this document and nothing was saved.
            Dim rowsAffected As Integer = cmd.ExecuteNonQuery()
            ' As with the insert, the count goes only to the console, so a caller that needs to
            ' fall back to inserting when 0 rows were updated cannot get that signal from this
            ' method.
            Console.WriteLine("RowsAffected: {0}", rowsAffected)
        End Using
    End Sub

End Class
