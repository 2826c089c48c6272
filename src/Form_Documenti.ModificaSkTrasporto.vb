Imports System.Data.SqlClient
Imports System.Linq
Imports System.Drawing

Partial Public Class Form_Documenti
    Inherits Form


    ''' <summary>
    ''' ''' ''''''''''''''''''''''''' MODIFICHE SCHEDE TRASPORTO ''''''''''''''''''
    ''' </summary>
    ''' 

    Sub SQL_ModificaSkTrasporto()
        '@IDDocumento ,@StampaSk ,@RagSocVettore ,@IndirizzoVettore ,@ComuneVettore ,@CapVettore ,@PrVettore ,@PivaVettore ,@TelVettore ,@RagSocCommittente ,@IndirizzoCommittente ,@ComuneCommittente ,@CapCommittente ,@PrCommittente ,@PivaCommittente ,@TelCommittente ,@RagSocCaricatore ,@IndirizzoCaricatore ,@ComuneCaricatore ,@CapCaricatore ,@PrCaricatore ,@PivaCaricatore ,@TelCaricatore ,@RagSocProprietario ,@IndirizzoProprietario ,@ComuneProprietario ,@CapProprietario ,@PrProprietario ,@PivaProprietario ,@TelProprietario ,@NominativoCompilatore ,@IndirizzoLuogocarico ,@ComuneLuogoCarico ,@CapLuogoCarico ,@PrLuogocarico ,@IndirizzoLuogoScarico ,@ComuneLuogoScarico ,@CapLuogoScarico ,@PrLuogoScarico 

        Dim StrSQL As String

        '@IDDocumento ,@StampaSk ,@RagSocVettore ,@IndirizzoVettore ,@ComuneVettore ,@CapVettore ,@PrVettore ,@PivaVettore ,@TelVettore 
        Dim xIDdoc As Integer
        ' The document id comes from txtIDDoc: when Len2 reports zero length the id is 0,
        ' otherwise Convert.ToInt32 parses the text. Non-numeric text such as "12a" raises
        ' FormatException, and a value above 2147483647 raises OverflowException. Nothing in this
        ' method catches either, so the exception reaches the caller before any database work
        ' starts.
        If Len2(txtIDDoc.Text) = 0 Then
            xIDdoc = 0
        Else
            xIDdoc = Convert.ToInt32(txtIDDoc.Text)
        End If
        ' StampaSk is read straight from the check box, so it is always True or False. Unlike the
        ' text fields, it never needs an empty-string fallback.
        Dim xStampaSk As Boolean = opzStampaSchedaTrasporto.Checked

        Dim xRagSocVettore As String
        ' Every text field below follows the same rule. When Len2 reports zero length the value is
        ' an empty string, otherwise it is the box text with outer spaces removed by Trim. For
        ' example "  Via Roma 1 " is stored as "Via Roma 1". The parameters therefore always carry
        ' a string and never DBNull.
        If Len2(txtVettore.Text) = 0 Then
            xRagSocVettore = ""
        Else
            xRagSocVettore = Trim(txtVettore.Text)
        End If


        ' The carrier address uses the same trim-or-empty rule as the carrier name. The same holds
        ' for the town, postal code, province, VAT number and phone that follow.
        Dim xIndirizzoVettore As String
        If Len2(txtIndirizzoVettore.Text) = 0 Then
            xIndirizzoVettore = ""
        Else
            xIndirizzoVettore = Trim(txtIndirizzoVettore.Text)
        End If


        Dim xComuneVettore As String
        If Len2(txtComuneVettore.Text) = 0 Then
            xComuneVettore = ""
        Else
            xComuneVettore = Trim(txtComuneVettore.Text)
        End If

        Dim xCapVettore As String
        If Len2(txtCapVettore.Text) = 0 Then
            xCapVettore = ""
        Else
            xCapVettore = Trim(txtCapVettore.Text)
        End If


        ' The province box for the carrier is named txtProvinciaVettore, while the other sections
        ' use txtProv…. Its value is later bound to @PrVettore.
        Dim xProvinciaVettore As String
        If Len2(txtProvinciaVettore.Text) = 0 Then
            xProvinciaVettore = ""
        Else
            xProvinciaVettore = Trim(txtProvinciaVettore.Text)
        End If


        Dim xPivaVettore As String
        If Len2(txtPivaVettore.Text) = 0 Then
            xPivaVettore = ""
        Else
            xPivaVettore = Trim(txtPivaVettore.Text)
        End If

        Dim xTelVettore As String
        If Len2(txtTelVettore.Text) = 0 Then
            xTelVettore = ""
        Else
            xTelVettore = Trim(txtTelVettore.Text)
        End If

        '# SEZ. COMMITTENTE 

        Dim xRagSocCommittente As String
        ' The client section reads seven boxes in the same order as the carrier section: name,
        ' address, town, postal code, province, VAT number, phone.
        If Len2(txtRagSocCommittente.Text) = 0 Then
            xRagSocCommittente = ""
        Else
            xRagSocCommittente = Trim(txtRagSocCommittente.Text)
        End If

        Dim xIndirizzoCommittente As String
        If Len2(txtIndirizzoCommittente.Text) = 0 Then
            xIndirizzoCommittente = ""
        Else
            xIndirizzoCommittente = Trim(txtIndirizzoCommittente.Text)
        End If

        Dim xComuneCommittente As String
        ' The town box is spelled txtCOmuneCommittente, with a capital O. Any code that reads or
        ' writes this field has to use that exact name.
        If Len2(txtCOmuneCommittente.Text) = 0 Then
            xComuneCommittente = ""
        Else
            xComuneCommittente = Trim(txtCOmuneCommittente.Text)
        End If

        Dim xCapCommittente As String
        If Len2(txtCapCommittente.Text) = 0 Then
            xCapCommittente = ""
        Else
            xCapCommittente = Trim(txtCapCommittente.Text)
        End If

        Dim xProvinciaCommittente As String
        If Len2(txtProvCommittente.Text) = 0 Then
            xProvinciaCommittente = ""
        Else
            xProvinciaCommittente = Trim(txtProvCommittente.Text)
        End If

        Dim xPivaCommittente As String
        If Len2(txtPivaCommittente.Text) = 0 Then
            xPivaCommittente = ""
        Else
            xPivaCommittente = Trim(txtPivaCommittente.Text)
        End If

        Dim xTelCommittente As String
        If Len2(txtTelCommittente.Text) = 0 Then
            xTelCommittente = ""
        Else
            xTelCommittente = Trim(txtTelCommittente.Text)
        End If

        '@RagSocCaricatore ,@IndirizzoCaricatore ,@ComuneCaricatore ,@CapCaricatore ,@PrCaricatore ,@PivaCaricatore ,@TelCaricatore 

        Dim xRagSocCaricatore As String
        ' The goods-loader section repeats the seven-field pattern with the txt…Caricatore boxes.
        If Len2(txtRagSocCaricatore.Text) = 0 Then
            xRagSocCaricatore = ""
        Else
            xRagSocCaricatore = Trim(txtRagSocCaricatore.Text)
        End If

        Dim xIndirizzoCaricatore As String
        If Len2(txtIndirizzoCaricatore.Text) = 0 Then
            xIndirizzoCaricatore = ""
        Else
            xIndirizzoCaricatore = Trim(txtIndirizzoCaricatore.Text)
        End If

        Dim xComuneCaricatore As String
        If Len2(txtComuneCaricatore.Text) = 0 Then
            xComuneCaricatore = ""
        Else
            xComuneCaricatore = Trim(txtComuneCaricatore.Text)
        End If

        Dim xCapCaricatore As String
        If Len2(txtCapCaricatore.Text) = 0 Then
            xCapCaricatore = ""
        Else
            xCapCaricatore = Trim(txtCapCaricatore.Text)
        End If

        Dim xProvinciaCaricatore As String
        If Len2(txtProvCaricatore.Text) = 0 Then
            xProvinciaCaricatore = ""
        Else
            xProvinciaCaricatore = Trim(txtProvCaricatore.Text)
        End If

        Dim xPivaCaricatore As String
        If Len2(txtPivaCaricatore.Text) = 0 Then
            xPivaCaricatore = ""
        Else
            xPivaCaricatore = Trim(txtPivaCaricatore.Text)
        End If

        Dim xTelCaricatore As String
        If Len2(txtTelCaricatore.Text) = 0 Then
            xTelCaricatore = ""
        Else
            xTelCaricatore = Trim(txtTelCaricatore.Text)
        End If

        '@RagSocProprietario ,@IndirizzoProprietario ,@ComuneProprietario ,@CapProprietario ,@PrProprietario ,@PivaProprietario ,@TelProprietario ,@NominativoCompilatore ,@IndirizzoLuogocarico ,@ComuneLuogoCarico ,@CapLuogoCarico ,@PrLuogocarico ,@IndirizzoLuogoScarico ,@ComuneLuogoScarico ,@CapLuogoScarico ,@PrLuogoScarico 

        Dim xRagSocProprietario As String
        ' The goods-owner section repeats the seven-field pattern with the txt…Proprietario boxes.
        If Len2(txtRagSocProprietario.Text) = 0 Then
            xRagSocProprietario = ""
        Else
            xRagSocProprietario = Trim(txtRagSocProprietario.Text)
        End If

        Dim xIndirizzoProprietario As String
        If Len2(txtIndirizzoProprietario.Text) = 0 Then
            xIndirizzoProprietario = ""
        Else
            xIndirizzoProprietario = Trim(txtIndirizzoProprietario.Text)
        End If

        Dim xComuneProprietario As String
        If Len2(txtComuneProprietario.Text) = 0 Then
            xComuneProprietario = ""
        Else
            xComuneProprietario = Trim(txtComuneProprietario.Text)
        End If

        Dim xCapProprietario As String
        If Len2(txtCapProprietario.Text) = 0 Then
            xCapProprietario = ""
        Else
            xCapProprietario = Trim(txtCapProprietario.Text)
        End If

        Dim xProvinciaProprietario As String
        If Len2(txtProvProprietario.Text) = 0 Then
            xProvinciaProprietario = ""
        Else
            xProvinciaProprietario = Trim(txtProvProprietario.Text)
        End If

        Dim xPivaProprietario As String
        If Len2(txtPivaProprietario.Text) = 0 Then
            xPivaProprietario = ""
        Else
            xPivaProprietario = Trim(txtPivaProprietario.Text)
        End If

        Dim xTelProprietario As String
        If Len2(txtTelProprietario.Text) = 0 Then
            xTelProprietario = ""
        Else
            xTelProprietario = Trim(txtTelProprietario.Text)
        End If

        ' The compiler's name stands alone between the owner and the loading place. It is cleared
        ' together with the loading-place fields in PuliscicampiLuogoCaricoMerce.
        Dim xNominativoCompilatore As String
        If Len2(txtNominativoCompilatore.Text) = 0 Then
            xNominativoCompilatore = ""
        Else
            xNominativoCompilatore = Trim(txtNominativoCompilatore.Text)
        End If

        '@IndirizzoLuogocarico ,@ComuneLuogoCarico ,@CapLuogoCarico ,@PrLuogocarico 

        Dim xIndirizzoLuogocarico As String
        ' The loading place has only address, town, province and postal code. It has no name, VAT
        ' number or phone.
        If Len2(txtIndirizzoLuogoCarico.Text) = 0 Then
            xIndirizzoLuogocarico = ""
        Else
            xIndirizzoLuogocarico = Trim(txtIndirizzoLuogoCarico.Text)
        End If

        Dim xComuneLuogoCarico As String
        If Len2(txtComuneLuogoCarico.Text) = 0 Then
            xComuneLuogoCarico = ""
        Else
            xComuneLuogoCarico = Trim(txtComuneLuogoCarico.Text)
        End If

        ' Province and postal code are declared together and filled province first. The order has
        ' no effect, because each value reads only its own box.
        Dim xProvinciaLuogoCarico As String
        Dim xCAPLuogoCarico As String
        If Len2(txtProvLuogoCarico.Text) = 0 Then
            xProvinciaLuogoCarico = ""
        Else
            xProvinciaLuogoCarico = Trim(txtProvLuogoCarico.Text)
        End If
        If Len2(txtCapLuogoCarico.Text) = 0 Then
            xCAPLuogoCarico = ""
        Else
            xCAPLuogoCarico = Trim(txtCapLuogoCarico.Text)
        End If
        '@IndirizzoLuogoScarico ,@ComuneLuogoScarico ,@CapLuogoScarico ,@PrLuogoScarico 

        Dim xIndirizzoLuogoScarico As String
        ' The unloading place mirrors the loading place: address, town, province and postal code.
        If Len2(txtIndirizzoLuogoScarico.Text) = 0 Then
            xIndirizzoLuogoScarico = ""
        Else
            xIndirizzoLuogoScarico = Trim(txtIndirizzoLuogoScarico.Text)
        End If

        Dim xComuneLuogoScarico As String
        If Len2(txtComuneLuogoScarico.Text) = 0 Then
            xComuneLuogoScarico = ""
        Else
            xComuneLuogoScarico = Trim(txtComuneLuogoScarico.Text)
        End If

        ' As with the loading place, the province is filled before the postal code. Each value
        ' still maps to its own parameter below.
        Dim xProvinciaLuogoScarico As String
        Dim xCAPLuogoScarico As String
        If Len2(txtProvLuogoScarico.Text) = 0 Then
            xProvinciaLuogoScarico = ""
        Else
            xProvinciaLuogoScarico = Trim(txtProvLuogoScarico.Text)
        End If
        If Len2(txtCapLuogoScarico.Text) = 0 Then
            xCAPLuogoScarico = ""
        Else
            xCAPLuogoScarico = Trim(txtCapLuogoScarico.Text)
        End If

        '@IDDocumento ,@StampaSk ,@RagSocVettore ,@IndirizzoVettore ,@ComuneVettore ,@CapVettore ,@PrVettore ,@PivaVettore ,@TelVettore ,
        '@RagSocCommittente ,@IndirizzoCommittente ,@ComuneCommittente ,@CapCommittente ,@PrCommittente ,@PivaCommittente ,@TelCommittente ,
        '@RagSocCaricatore ,@IndirizzoCaricatore ,@ComuneCaricatore ,@CapCaricatore ,@PrCaricatore ,@PivaCaricatore ,@TelCaricatore ,
        '@RagSocProprietario ,@IndirizzoProprietario ,@ComuneProprietario ,@CapProprietario ,@PrProprietario ,@PivaProprietario ,@TelProprietario ,
        '@NominativoCompilatore ,@IndirizzoLuogocarico ,@ComuneLuogoCarico ,@CapLuogoCarico ,@PrLuogocarico ,
        '@IndirizzoLuogoScarico ,@ComuneLuogoScarico ,@CapLuogoScarico ,@PrLuogoScarico
        StrSQL = "UPDATE Tab_SkTrasporto SET " & _
                "[IDDocumento] = @IDDocumento " & _
                ",[StampaSk] = @StampaSk " & _
                ",[RagSocVettore] = @RagSocVettore " & _
                ",[IndirizzoVettore] = @IndirizzoVettore " & _
                ",[ComuneVettore] = @ComuneVettore " & _
                ",[CapVettore] = @CapVettore " & _
                ",[PrVettore] = @PrVettore " & _
                ",[PivaVettore] = @PivaVettore " & _
                ",[TelVettore] = @TelVettore " & _
                ",[RagSocCommittente] = @RagSocCommittente " & _
                ",[IndirizzoCommittente] = @IndirizzoCommittente " & _
                ",[ComuneCommittente] = @ComuneCommittente " & _
                ",[CapCommittente] = @CapCommittente " & _
                ",[PrCommittente] = @PrCommittente " & _
                ",[PivaCommittente] = @PivaCommittente " & _
                ",[TelCommittente] = @TelCommittente " & _
                ",[RagSocCaricatore] = @RagSocCaricatore " & _
                ",[IndirizzoCaricatore] = @IndirizzoCaricatore " & _
                ",[ComuneCaricatore] = @ComuneCaricatore " & _
                ",[CapCaricatore] = @CapCaricatore " & _
                ",[PrCaricatore] = @PrCaricatore " & _
                ",[PivaCaricatore] = @PivaCaricatore " & _
                ",[TelCaricatore] = @TelCaricatore " & _
                ",[RagSocProprietario] = @RagSocProprietario " & _
                ",[IndirizzoProprietario] = @IndirizzoProprietario " & _
                ",[ComuneProprietario] = @ComuneProprietario " & _
                ",[CapProprietario] = @CapProprietario " & _
                ",[PrProprietario] = @PrProprietario " & _
                ",[PivaProprietario] = @PivaProprietario " & _
                ",[TelProprietario] = @TelProprietario " & _
                ",[NominativoCompilatore] = @NominativoCompilatore " & _
                ",[IndirizzoLuogocarico] = @IndirizzoLuogocarico " & _
                ",[ComuneLuogoCarico] = @ComuneLuogoCarico " & _
                ",[CapLuogoCarico] = @CapLuogoCarico " & _
                ",[PrLuogocarico] = @PrLuogocarico " & _
                ",[IndirizzoLuogoScarico] = @IndirizzoLuogoScarico " & _
                ",[ComuneLuogoScarico] = @ComuneLuogoScarico " & _
                ",[CapLuogoScarico] = @CapLuogoScarico " & _
                ",[PrLuogoScarico] = @PrLuogoScarico " & _
                "WHERE IDDocumento = @IDDocumento"
        ' StrSQL updates every column of the Tab_SkTrasporto rows whose IDDocumento equals the
        ' document id. This includes IDDocumento itself, which is set to the same value. If no row
        ' matches, the statement inserts nothing and changes nothing. That is why
        ' Scrivi_AggiornaInSkTrasporto checks for an existing row before calling this method. The
        ' Using block closes the connection even if Open or ExecuteNonQuery throws.
        Using SqlConnection1 As New SqlClient.SqlConnection(strConnServer)

            ' SqlClient binds parameters by name, so the order of the AddWithValue calls does not
            ' matter. Every @name in StrSQL must still have exactly one matching call here.
            ' AddWithValue infers the SQL type from the value: int for @IDDocumento, bit for
            ' @StampaSk and nvarchar for the strings.
            Dim cmd As New SqlClient.SqlCommand(StrSQL, SqlConnection1)
            cmd.Parameters.AddWithValue("@IDDocumento", xIDdoc)
            cmd.Parameters.AddWithValue("@StampaSk", xStampaSk)
            cmd.Parameters.AddWithValue("@RagSocVettore", xRagSocVettore)
            cmd.Parameters.AddWithValue("@IndirizzoVettore", xIndirizzoVettore)
            cmd.Parameters.AddWithValue("@ComuneVettore", xComuneVettore)
            cmd.Parameters.AddWithValue("@CapVettore", xCapVettore)
            ' Each @Pr… parameter takes the matching province variable, so the Pr prefix in the
            ' column names corresponds to the province boxes.
            cmd.Parameters.AddWithValue("@PrVettore", xProvinciaVettore)
            cmd.Parameters.AddWithValue("@PivaVettore", xPivaVettore)
            cmd.Parameters.AddWithValue("@TelVettore", xTelVettore)
            cmd.Parameters.AddWithValue("@RagSocCommittente", xRagSocCommittente)
            cmd.Parameters.AddWithValue("@IndirizzoCommittente", xIndirizzoCommittente)
            cmd.Parameters.AddWithValue("@ComuneCommittente", xComuneCommittente)
            cmd.Parameters.AddWithValue("@CapCommittente", xCapCommittente)
            cmd.Parameters.AddWithValue("@PrCommittente", xProvinciaCommittente)
            cmd.Parameters.AddWithValue("@PivaCommittente", xPivaCommittente)
            cmd.Parameters.AddWithValue("@TelCommittente", xTelCommittente)
            cmd.Parameters.AddWithValue("@RagSocCaricatore", xRagSocCaricatore)
            cmd.Parameters.AddWithValue("@IndirizzoCaricatore", xIndirizzoCaricatore)
            cmd.Parameters.AddWithValue("@ComuneCaricatore", xComuneCaricatore)
            cmd.Parameters.AddWithValue("@CapCaricatore", xCapCaricatore)
            cmd.Parameters.AddWithValue("@PrCaricatore", xProvinciaCaricatore)
            cmd.Parameters.AddWithValue("@PivaCaricatore", xPivaCaricatore)
            cmd.Parameters.AddWithValue("@TelCaricatore", xTelCaricatore)
            cmd.Parameters.AddWithValue("@RagSocProprietario", xRagSocProprietario)
            cmd.Parameters.AddWithValue("@IndirizzoProprietario", xIndirizzoProprietario)
            cmd.Parameters.AddWithValue("@ComuneProprietario", xComuneProprietario)
            cmd.Parameters.AddWithValue("@CapProprietario", xCapProprietario)
            cmd.Parameters.AddWithValue("@PrProprietario", xProvinciaProprietario)
            cmd.Parameters.AddWithValue("@PivaProprietario", xPivaProprietario)
            cmd.Parameters.AddWithValue("@TelProprietario", xTelProprietario)
            ' The compiler's name is bound between the owner block and the loading-place block,
            ' following the column order in StrSQL.
            cmd.Parameters.AddWithValue("@NominativoCompilatore", xNominativoCompilatore)
            cmd.Parameters.AddWithValue("@IndirizzoLuogocarico", xIndirizzoLuogocarico)
            cmd.Parameters.AddWithValue("@ComuneLuogoCarico", xComuneLuogoCarico)
            ' The loading-place postal code and province were declared in reverse order. Here each
            ' one is bound to its own column: CAP to @CapLuogoCarico, province to @PrLuogocarico.
            cmd.Parameters.AddWithValue("@CapLuogoCarico", xCAPLuogoCarico)
            cmd.Parameters.AddWithValue("@PrLuogocarico", xProvinciaLuogoCarico)
            cmd.Parameters.AddWithValue("@IndirizzoLuogoScarico", xIndirizzoLuogoScarico)
            cmd.Parameters.AddWithValue("@ComuneLuogoScarico", xComuneLuogoScarico)
            ' The unloading place follows the same pairing: xCAPLuogoScarico goes to
            ' @CapLuogoScarico, xProvinciaLuogoScarico to @PrLuogoScarico.
            cmd.Parameters.AddWithValue("@CapLuogoScarico", xCAPLuogoScarico)
            cmd.Parameters.AddWithValue("@PrLuogoScarico", xProvinciaLuogoScarico)
            ' The connection opens only after all 39 parameters are attached, just before
            ' execution, so it stays open only for the single statement.
            SqlConnection1.Open()
            ' ExecuteNonQuery returns the number of matched rows. That is 0 when no sheet exists
            ' for the id, and more than 1 if several sheets share the same IDDocumento. The count
            ' is only written to the console; the method's outcome does not depend on it.
            Dim rowsAffected As Int32 = cmd.ExecuteNonQuery()
            Console.WriteLine("RowsAffected: {0}", rowsAffected)


        End Using

    End Sub


    ''' <summary>
    ''' Lets the user fill the client block from the address book. The handler zeroes the shared
    ''' intElementoSel, keeps a trimmed copy of the current client fields, and opens the list
    ''' through AperturaForm.visElencoNominativiPerDoc. It then reads back whichever id the list
    ''' left in intElementoSel. Zero restores the saved copy. Any other id loads that address-book
    ''' record into the seven client boxes.
    ''' </summary>
    Private Sub btnCommittente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCommittente.Click
        'CARICO SCHEDA ANAGRAFICA NOMINATIVO
        Try
            ' Resetting first means a selection left over from an earlier lookup, for example from
            ' the loader or owner button, cannot be mistaken for a new choice.
            intElementoSel = 0 'reinizializzo label elemento selezionato

            'SALVO DATI PRESENTI
            Dim xRagSocCommittente As String = Trim(txtRagSocCommittente.Text)
            ' The saved copy is trimmed, so restoring it after a cancelled lookup also removes
            ' leading and trailing spaces from the boxes.
            Dim xIndirizzoCommittente As String = Trim(txtIndirizzoCommittente.Text)
            Dim xComuneCommittente As String = Trim(txtCOmuneCommittente.Text)
            Dim xCapCommittente As String = Trim(txtCapCommittente.Text)
            Dim xProvinciaCommittente As String = Trim(txtProvCommittente.Text)
            Dim xTelCommittente As String = Trim(txtTelCommittente.Text)
            Dim xPivaCommittente As String = Trim(txtPivaCommittente.Text)



            ' intElementoSel is read right after this call. The selection must therefore already
            ' be stored in it when the call returns.
            AperturaForm.visElencoNominativiPerDoc(Me, intTipoDocumento, 0)

            ' Zero means no address-book entry was chosen, so the fields get back the values they
            ' had before the list was opened.
            If intElementoSel = 0 Or intElementoSel = 0 Then

                txtRagSocCommittente.Text = xRagSocCommittente
                txtIndirizzoCommittente.Text = xIndirizzoCommittente
                txtCOmuneCommittente.Text = xComuneCommittente
                txtCapCommittente.Text = xCapCommittente
                txtProvCommittente.Text = xProvinciaCommittente
                txtTelCommittente.Text = xTelCommittente
                txtPivaCommittente.Text = xPivaCommittente


            Else
                Dim rsNominativi As DataSet

                ' The filter fragment wraps the chosen id in quotes. For example, id 42 produces "
                ' AND IDAnagrafica = '42'", which SQL_DSAnagrafica receives as its argument.
                rsNominativi = SQL_DSAnagrafica(" AND IDAnagrafica = '" & intElementoSel & "'")
                ' Each returned row overwrites the same seven boxes, so with several rows the last
                ' one wins. With no rows the loop does nothing, and the boxes keep whatever they
                ' held after the list closed; the saved copy is not put back in this branch.
                For f = 0 To rsNominativi.Tables(0).Rows.Count - 1

                    ' The address book names its columns DescrizioneNominativo, Indirizzo, Città,
                    ' Cap, Provincia, Telefono and Piva. The company-data handler at the end reads
                    ' different names. A NULL column is written as empty text.
                    txtRagSocCommittente.Text = SafeText(rsNominativi.Tables(0).Rows(f)("DescrizioneNominativo"))
                    txtIndirizzoCommittente.Text = SafeText(rsNominativi.Tables(0).Rows(f)("Indirizzo"))
                    txtCOmuneCommittente.Text = SafeText(rsNominativi.Tables(0).Rows(f)("Città"))
                    txtCapCommittente.Text = SafeText(rsNominativi.Tables(0).Rows(f)("Cap"))
                    txtProvCommittente.Text = SafeText(rsNominativi.Tables(0).Rows(f)("Provincia"))
                    txtTelCommittente.Text = SafeText(rsNominativi.Tables(0).Rows(f)("Telefono"))
                    txtPivaCommittente.Text = SafeText(rsNominativi.Tables(0).Rows(f)("Piva"))

                Next f

            End If

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Works exactly like btnCommittente_Click, but on the loader boxes. It follows the same reset,
    ''' snapshot, list, then restore-or-load sequence through the shared intElementoSel.
    ''' </summary>
    Private Sub btnCaricatore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCaricatore.Click
        'CARICO SCHEDA ANAGRAFICA NOMINATIVO
        Try
            ' Zeroing intElementoSel keeps an earlier client or owner selection from being applied
            ' to the loader fields.
            intElementoSel = 0 'reinizializzo label elemento selezionato

            'SALVO DATI PRESENTI
            Dim xRagSocCaricatore As String = Trim(txtRagSocCaricatore.Text)
            Dim xIndirizzoCaricatore As String = Trim(txtIndirizzoCaricatore.Text)
            Dim xComuneCaricatore As String = Trim(txtComuneCaricatore.Text)
            Dim xCapCaricatore As String = Trim(txtCapCaricatore.Text)
            Dim xProvinciaCaricatore As String = Trim(txtProvCaricatore.Text)
            Dim xTelCaricatore As String = Trim(txtTelCaricatore.Text)
            Dim xPivaCaricatore As String = Trim(txtPivaCaricatore.Text)

            ' The arguments match the client lookup, so the same address-book list is shown for
            ' every party.
            AperturaForm.visElencoNominativiPerDoc(Me, intTipoDocumento, 0)
            ' No selection puts the trimmed snapshot back into the loader boxes.
            If intElementoSel = 0 Or intElementoSel = 0 Then
                txtRagSocCaricatore.Text = xRagSocCaricatore
                txtIndirizzoCaricatore.Text = xIndirizzoCaricatore
                txtComuneCaricatore.Text = xComuneCaricatore
                txtCapCaricatore.Text = xCapCaricatore
                txtProvCaricatore.Text = xProvinciaCaricatore
                txtTelCaricatore.Text = xTelCaricatore
                txtPivaCaricatore.Text = xPivaCaricatore
            Else
                Dim rsNominativi As DataSet
                ' The id is quoted into the filter the same way as in the client lookup.
                rsNominativi = SQL_DSAnagrafica(" AND IDAnagrafica = '" & intElementoSel & "'")

                ' As for the client, the last returned row wins, and an empty result leaves the
                ' boxes unrestored.
                For f = 0 To rsNominativi.Tables(0).Rows.Count - 1
                    txtRagSocCaricatore.Text = SafeText(rsNominativi.Tables(0).Rows(f)("DescrizioneNominativo"))
                    txtIndirizzoCaricatore.Text = SafeText(rsNominativi.Tables(0).Rows(f)("Indirizzo"))
                    txtComuneCaricatore.Text = SafeText(rsNominativi.Tables(0).Rows(f)("Città"))
                    txtCapCaricatore.Text = SafeText(rsNominativi.Tables(0).Rows(f)("Cap"))
                    txtProvCaricatore.Text = SafeText(rsNominativi.Tables(0).Rows(f)("Provincia"))
                    txtTelCaricatore.Text = SafeText(rsNominativi.Tables(0).Rows(f)("Telefono"))
                    txtPivaCaricatore.Text = SafeText(rsNominativi.Tables(0).Rows(f)("Piva"))


                Next f

            End If

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Works exactly like btnCommittente_Click, but fills the goods-owner boxes from the chosen
    ''' address-book record.
    ''' </summary>
    Private Sub btnProprietario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProprietario.Click
        'CARICO SCHEDA ANAGRAFICA NOMINATIVO
        Try
            ' The reset is required for the zero check below to mean "nothing chosen in this
            ' lookup".
            intElementoSel = 0 'reinizializzo label elemento selezionato
            'SALVO DATI PRESENTI
            Dim xRagSocProprietario As String = Trim(txtRagSocProprietario.Text)
            Dim xIndirizzoProprietario As String = Trim(txtIndirizzoProprietario.Text)
            Dim xComuneProprietario As String = Trim(txtComuneProprietario.Text)
            Dim xCapProprietario As String = Trim(txtCapProprietario.Text)
            Dim xProvinciaProprietario As String = Trim(txtProvProprietario.Text)
            Dim xTelProprietario As String = Trim(txtTelProprietario.Text)
            Dim xPivaProprietario As String = Trim(txtPivaProprietario.Text)

            ' Same list call and arguments as the client and loader lookups.
            AperturaForm.visElencoNominativiPerDoc(Me, intTipoDocumento, 0)
            ' With nothing chosen, the owner boxes get back their trimmed values.
            If intElementoSel = 0 Or intElementoSel = 0 Then
                txtRagSocProprietario.Text = xRagSocProprietario
                txtIndirizzoProprietario.Text = xIndirizzoProprietario
                txtComuneProprietario.Text = xComuneProprietario
                txtCapProprietario.Text = xCapProprietario
                txtProvProprietario.Text = xProvinciaProprietario
                txtTelProprietario.Text = xTelProprietario
                txtPivaProprietario.Text = xPivaProprietario
            Else
                Dim rsNominativi As DataSet
                ' Owner data comes from the same address-book query, filtered by the selected id.
                rsNominativi = SQL_DSAnagrafica(" AND IDAnagrafica = '" & intElementoSel & "'")
                ' If several rows are returned, the owner boxes show the last one.
                For f = 0 To rsNominativi.Tables(0).Rows.Count - 1
                    txtRagSocProprietario.Text = SafeText(rsNominativi.Tables(0).Rows(f)("DescrizioneNominativo"))
                    txtIndirizzoProprietario.Text = SafeText(rsNominativi.Tables(0).Rows(f)("Indirizzo"))
                    txtComuneProprietario.Text = SafeText(rsNominativi.Tables(0).Rows(f)("Città"))
                    txtCapProprietario.Text = SafeText(rsNominativi.Tables(0).Rows(f)("Cap"))
                    txtProvProprietario.Text = SafeText(rsNominativi.Tables(0).Rows(f)("Provincia"))
                    txtTelProprietario.Text = SafeText(rsNominativi.Tables(0).Rows(f)("Telefono"))
                    txtPivaProprietario.Text = SafeText(rsNominativi.Tables(0).Rows(f)("Piva"))
                Next f
            End If

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Resets all six blocks of the transport sheet, carrier first and unloading place last.
    ''' Because the client, loader, owner, loading-place and unloading-place blocks get default
    ''' phrases instead of empty text, a save that follows stores those phrases in the name or
    ''' address columns.
    ''' </summary>
    Sub PulisciSkTrasporto()
        PulisciCampiVettore()
        PulisciCampiCommittente()
        PulisciCampicaricatoreMerce()
        PuliscicampiproprietarioMerce()
        PuliscicampiLuogoCaricoMerce()
        PuliscicampiLuogoScaricoMerce()
    End Sub

    ''' <summary>
    ''' Each link label clears only its own block, using the same helper that PulisciSkTrasporto
    ''' calls.
    ''' </summary>
    Private Sub lnkPulisciCampivettore_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkPulisciCampivettore.LinkClicked
        PulisciCampiVettore()

    End Sub

    Private Sub lnkPuliscicampicommittente_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkPuliscicampicommittente.LinkClicked
        PulisciCampiCommittente()
    End Sub

    Private Sub lnkPuliscicampicaricatoreMerce_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkPuliscicampicaricatoreMerce.LinkClicked
        PulisciCampicaricatoreMerce()

    End Sub

    Private Sub lnkPulisciCampiProprietarioMerce_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkPulisciCampiProprietarioMerce.LinkClicked
        PuliscicampiproprietarioMerce()
    End Sub

    ''' <summary>
    ''' Although named after the compiler's data, this link clears both the loading place and the
    ''' unloading place. The compiler's name box is emptied inside PuliscicampiLuogoCaricoMerce.
    ''' </summary>
    Private Sub lnkPuliscacampidatiCompilatore_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkPuliscacampidatiCompilatore.LinkClicked
        PuliscicampiLuogoCaricoMerce()
        PuliscicampiLuogoScaricoMerce()
    End Sub

    ''' <summary>
    ''' The carrier block is the only one left fully empty. No default phrase is written into its
    ''' name box.
    ''' </summary>
    Sub PulisciCampiVettore()
        txtVettore.Clear()
        txtIndirizzoVettore.Clear()
        txtComuneVettore.Clear()
        txtCapVettore.Clear()
        txtProvinciaVettore.Clear()
        txtPivaVettore.Clear()
        txtTelVettore.Clear()

    End Sub

    Sub PulisciCampiCommittente()
        ' The client name gets the phrase "Come intestatario documento" instead of being cleared.
        ' That text is what SQL_ModificaSkTrasporto would save as RagSocCommittente.
        txtRagSocCommittente.Text = "Come intestatario documento"
        txtIndirizzoCommittente.Clear()
        txtCOmuneCommittente.Clear()
        txtCapCommittente.Clear()
        txtProvCommittente.Clear()
        txtPivaCommittente.Clear()
        txtTelCommittente.Clear()
    End Sub

    Sub PulisciCampicaricatoreMerce()
        ' The loader name gets the same "Come intestatario documento" phrase as the client, and
        ' its other six boxes are emptied.
        txtRagSocCaricatore.Text = "Come intestatario documento"
        txtIndirizzoCaricatore.Clear()
        txtComuneCaricatore.Clear()
        txtCapCaricatore.Clear()
        txtProvCaricatore.Clear()
        txtPivaCaricatore.Clear()
        txtTelCaricatore.Clear()

    End Sub

    Sub PuliscicampiproprietarioMerce()
        ' The owner name defaults to "Come destinatario documento", unlike the client and loader
        ' blocks.
        txtRagSocProprietario.Text = "Come destinatario documento"
        txtIndirizzoProprietario.Clear()
        txtComuneProprietario.Clear()
        txtCapProprietario.Clear()
        txtProvProprietario.Clear()
        txtPivaProprietario.Clear()
        txtTelProprietario.Clear()

    End Sub

    Sub PuliscicampiLuogoCaricoMerce()
        ' The compiler's name is cleared here because the compiler has no block of its own. Both
        ' this method and PulisciSkTrasporto rely on that.
        txtNominativoCompilatore.Clear()
        ' The loading place gets its default phrase in the address box, not in a name box, since
        ' the place has no name field.
        txtIndirizzoLuogoCarico.Text = "Presso intestatario documento"
        txtComuneLuogoCarico.Clear()
        txtCapLuogoCarico.Clear()
        txtProvLuogoCarico.Clear()
    End Sub

    Sub PuliscicampiLuogoScaricoMerce()
        ' The unloading address defaults to "Presso destinazione documento". Town, postal code and
        ' province are emptied.
        txtIndirizzoLuogoScarico.Text = "Presso destinazione documento"
        txtComuneLuogoScarico.Clear()
        txtCapLuogoScarico.Clear()
        txtProvLuogoScarico.Clear()
    End Sub
#Region "AGGIORNA SCHEDE TRASPORTO"

    ''' <summary>
    ''' Decides from intTipoDocumento whether the transport sheet is written. Type 1 always goes on
    ''' to Scrivi_AggiornaInSkTrasporto. Type 2 does so only when strTipoFatt equals "FACC". Every
    ''' other type leaves Tab_SkTrasporto untouched.
    ''' </summary>
    Sub VerificaInBaseAIDTipoDocPerAggiornInSkTrasporto()
        'IN BASE AL TIPO DOCUMENTO VERIFICO :

        Select Case intTipoDocumento
            Case 1 'FATTURA.... 
                '  ""  N.B. SCHEDA TRASPORTO ESISTE SOLO PER FATTURE ""... 
                'SE INSERIMENTO DI FATTURA CONTROLLO SE C E' SCHEDA SE C'E GIA ALLORA DEVO AGGIORNARE
                Scrivi_AggiornaInSkTrasporto()
            Case 2 'se fattura immediata.... 
                ' For type 2 any other strTipoFatt value, including an empty one, skips the write.
                If strTipoFatt = "FACC" Then
                    Scrivi_AggiornaInSkTrasporto()

                End If
        End Select

    End Sub

    ''' <summary>
    ''' Chooses between insert and update for the current document's sheet. When Registra is True
    ''' the sheet is inserted without any check. Otherwise an existing sheet for the id is updated,
    ''' and a missing one is inserted. This prevents the UPDATE in SQL_ModificaSkTrasporto from
    ''' matching nothing.
    ''' </summary>
    Sub Scrivi_AggiornaInSkTrasporto()
        Dim xIdDoc As Integer
        ' The id is parsed the same way as in SQL_ModificaSkTrasporto: an empty box gives 0, and
        ' non-numeric text throws here before any database call.
        If Len2(txtIDDoc.Text) = 0 Then
            xIdDoc = 0
        Else
            xIdDoc = Convert.ToInt32(txtIDDoc.Text)
        End If

        ' When Registra is True, SQL_RegistraSkTrasporto runs directly, without the existence
        ' check used in the other branch.
        If Registra = True Then
            SQL_RegistraSkTrasporto() 'REGISTRO
        ElseIf Registra = False Then



            ' The existence check is needed because the UPDATE cannot create a row. Without it, a
            ' document that has no sheet yet would be saved with no transport data.
            If SQL_verEsistIDDocInTAb_SkTrasporto(xIdDoc) = True Then

                SQL_ModificaSkTrasporto()

            Else 'NON ESISTE IDDOC IN SCHEDA TRASPORTO... QUINDI E LO "SCRIVO" COME NUOVA SCHEDA....
                SQL_RegistraSkTrasporto() 'REGISTRO LA SCHEDA FACCIO LA NUOVA INSERT
            End If

        End If

    End Sub
#End Region

    ''' <summary>
    ''' Copies the current company's data from DSAziendaCorrente into the client block. This
    ''' replaces the "Come intestatario documento" phrase with the actual details.
    ''' </summary>
    Private Sub lnkcaricaDatiIntestatarioInCommittente_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkcaricaDatiIntestatarioInCommittente.LinkClicked
        Dim RsAzienda As DataSet
        RsAzienda = DSAziendaCorrente()
        Dim xDenominazione, xIndirizzo, xcittà, XCap, xProv, xPIva, xTel As String
        ' Every row overwrites the same seven variables, so with several rows the last one is
        ' shown. With no rows the variables stay Nothing, and the text boxes display them as
        ' empty. This handler has no Try, so a NULL column that makes CStr throw ends it before
        ' any box is written.
        For F = 0 To RsAzienda.Tables(0).Rows.Count - 1

            xDenominazione = CStr(RsAzienda.Tables(0).Rows(F)("Denominazione"))
            xIndirizzo = CStr(RsAzienda.Tables(0).Rows(F)("Indirizzo"))
            xcittà = CStr(RsAzienda.Tables(0).Rows(F)("Città"))
            XCap = CStr(RsAzienda.Tables(0).Rows(F)("Cap"))

            xProv = CStr(RsAzienda.Tables(0).Rows(F)("Provincia"))
            ' The company data uses the column names PartitaIVA and Telefono1SO, where the address
            ' book uses Piva and Telefono. Each lookup has to use the names of its own data set.
            xPIva = CStr(RsAzienda.Tables(0).Rows(F)("PartitaIVA"))
            xTel = CStr(RsAzienda.Tables(0).Rows(F)("Telefono1SO"))

        Next
        ' The boxes are written only after the loop ends. Either all seven client fields change
        ' together, or none do if a CStr call failed.
        txtRagSocCommittente.Text = xDenominazione
        txtIndirizzoCommittente.Text = xIndirizzo
        txtCOmuneCommittente.Text = xcittà
        txtCapCommittente.Text = XCap
        txtProvCommittente.Text = xProv
        txtPivaCommittente.Text = xPIva
        txtTelCommittente.Text = xTel

    End Sub
End Class
