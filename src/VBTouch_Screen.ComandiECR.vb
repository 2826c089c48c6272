Imports System.IO
Imports System.IO.Ports
Imports System.Math
Imports [Enum] = System.Enum
Imports System.Configuration.ConfigurationManager
Imports System.Configuration.ConnectionStringSettings
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Management


Partial Public Class VBTouch_Screen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True by CalcolaQtaInserita when the current row's quantity is replaced from the
    ''' display; it is never reset in this code.
    ''' </summary>
    Dim ModificaQta As Boolean

    ''' <summary>
    ''' Customer tax code or VAT number printed on a talking receipt; EseguiComandiECR reads it once
    ''' and then clears it, so it must be set again before every such receipt.
    ''' </summary>
    Public _CF_PivaScontrinoParlante As String

    ''' <summary>
    ''' Loads the chosen payment method and maps its tax-agency code to a register command. The
    ''' checks run in order (positive id, row found, immediate payment, TipoPagamento present, code
    ''' present, supported code), and the first failure returns False with its message in
    ''' strMessaggioErrore. datiPagamento is replaced at the start, so on failure the caller gets a
    ''' partly filled object.
    ''' </summary>
    Private Function TryRicavaDatiPagamentoECR(
        ByVal intIDModPagamento As Integer,
        ByRef datiPagamento As DatiPagamentoECR,
        ByRef strMessaggioErrore As String) As Boolean

        Try
            datiPagamento = New DatiPagamentoECR()
            strMessaggioErrore = Nothing

            ' Zero is the default of EseguiComandiECR's optional argument, so a call without a
            ' method stops here.
            If intIDModPagamento <= 0 Then
                strMessaggioErrore =
                    "Non è stata selezionata una modalità di pagamento valida."
                Return False
            End If

            Dim strSql As String

            strSql =
                "SELECT TOP 1 " &
                "MP.IDModPagamento, " &
                "MP.descrizione, " &
                "MP.PagamentoImmediato, " &
                "MP.TipoPagamento, " &
                "COD.Codifica " &
                "FROM TabModalitaPagamento AS MP " &
                "LEFT JOIN TabCodificaFattPA AS COD " &
                "ON COD.TipoCodifica = 'MP' " &
                "AND LTRIM(RTRIM(COD.Descrizione)) = LTRIM(RTRIM(MP.TipoPagamento)) " &
                "WHERE MP.IDModPagamento = " & intIDModPagamento

            Dim ds As DataSet =
                cl._DataSet(strSql, "PagamentoECR")

            If ds Is Nothing OrElse
           ds.Tables.Count = 0 OrElse
           ds.Tables(0).Rows.Count = 0 Then

                strMessaggioErrore =
                "La modalità di pagamento selezionata non esiste nell'archivio." & vbNewLine &
                "ID modalità: " & intIDModPagamento

                Return False

            End If

            Dim drPagamento As DataRow = ds.Tables(0).Rows(0)

            datiPagamento.IDModPagamento =
            Mod_SqlDataHelper.DbInteger(drPagamento("IDModPagamento"))

            datiPagamento.DescrizioneModalita =
                Mod_SqlDataHelper.SafeText(drPagamento("descrizione")).Trim()

            datiPagamento.TipoPagamento =
            Mod_SqlDataHelper.SafeText(drPagamento("TipoPagamento")).Trim()

            ' Upper-casing lets a stored code such as "mp01" still match the Select Case below.
            datiPagamento.CodificaMP =
            Mod_SqlDataHelper.SafeText(drPagamento("Codifica")).Trim().ToUpperInvariant()

            ' Only methods paid on the spot can close a receipt at the register.
            If Mod_SqlDataHelper.DbBoolean(drPagamento("PagamentoImmediato")) = False Then

                strMessaggioErrore =
                    "La modalità di pagamento selezionata non è configurata come pagamento immediato." & vbNewLine &
                    "Modalità: " & datiPagamento.DescrizioneModalita

                Return False

            End If

            If (VerificaLunghezzaNulla.Len2(datiPagamento.TipoPagamento)) = 0 Then

                strMessaggioErrore =
                "La modalità di pagamento non ha un TipoPagamento associato." & vbNewLine &
                "Modalità: " & datiPagamento.DescrizioneModalita

                Return False

            End If

            If (VerificaLunghezzaNulla.Len2(datiPagamento.CodificaMP)) = 0 Then

                strMessaggioErrore =
                "Non è stata trovata la codifica dell'Agenzia delle Entrate per la modalità selezionata." & vbNewLine &
                "Modalità: " & datiPagamento.DescrizioneModalita & vbNewLine &
                "Tipo pagamento: " & datiPagamento.TipoPagamento

                Return False

            End If

            ' MP01 becomes CASH and sends the cash tendered; MP08 becomes CARD without an amount.
            ' Any other code, for example MP05, is refused with a message listing the two
            ' supported codes.
            Select Case datiPagamento.CodificaMP

                Case "MP01"

                    datiPagamento.Comando = "CASH"
                    datiPagamento.UsaImportoVersato = True

                Case "MP08"

                    datiPagamento.Comando = "CARD"
                    datiPagamento.UsaImportoVersato = False

                Case Else

                    strMessaggioErrore =
                        "La modalità di pagamento non è ancora gestita dal collegamento RTSWPOS1." & vbNewLine &
                        "Modalità: " & datiPagamento.DescrizioneModalita & vbNewLine &
                        "Codifica: " & datiPagamento.CodificaMP & vbNewLine & vbNewLine &
                        "Sono attualmente supportati Contanti (MP01) e Carta/POS (MP08)."

                    Return False

            End Select

            Return True

        Catch ex As Exception

            strMessaggioErrore =
                "Errore durante la lettura della modalità di pagamento per lo scontrino." & vbNewLine &
                "Dettaglio errore: " & ex.Message

            Return False

        End Try

    End Function

    ''' <summary>
    ''' Builds the closing payment line from the command chosen by TryRicavaDatiPagamentoECR;
    ''' returns Nothing with a message when the command is unknown, which the caller detects by its
    ''' zero length.
    ''' </summary>
    Private Function CreaComandoPagamentoECR(
        ByVal datiPagamento As DatiPagamentoECR,
        ByVal valContante As Decimal,
        ByRef strMessaggioErrore As String) As String

        Try
            strMessaggioErrore = Nothing

            Select Case datiPagamento.Comando

                Case "CASH"

                    ' With an amount, the tendered cash is sent so the register can print change;
                    ' zero or a negative amount gives a plain "CASH;".
                    If valContante > 0 Then

                        Dim strValContante As String =
            valContante.ToString("F2")

                        ' With a comma decimal separator, 20,50 gives "CASH,V20.50;" for DITRON
                        ' and "CASH,V2050;" for other models, whose format has no separator.
                        If Mod_CreaFileConfig._LeggiModelloECR = "DITRON" Then
                            strValContante =
                strValContante.Replace(",", ".")
                        Else
                            strValContante =
                EliminaVirgolaDalPrezzo(strValContante)
                        End If

                        Return "CASH,V" & strValContante & ";"

                    Else

                        Return "CASH;"

                    End If

                Case "CARD"

                    Return "CARD;"

                Case Else

                    strMessaggioErrore =
            "Il comando di pagamento ECR non è valido." & vbNewLine &
            "Comando: " & Mod_SqlDataHelper.SafeText(datiPagamento.Comando)

                    Return Nothing

            End Select

        Catch ex As Exception

            strMessaggioErrore =
    "Errore durante la generazione del comando di pagamento ECR." & vbNewLine &
    "Dettaglio errore: " & ex.Message

            Return Nothing

        End Try

    End Function

    ''' <summary>
    ''' Writes one print job for the register and hands it over by renaming. SR_START.TXT gets the
    ''' activation code and SR_DATI.TXT the commands: a header chosen by TipoStampa, one line per
    ''' grid row, an optional overall discount, the payment or cancel line and the closing line.
    ''' Both are then renamed to names ending in "00" plus the COM port. Returns False on missing
    ''' configuration, payment errors or any exception, after showing a message.
    ''' </summary>
    Public Function EseguiComandiECR(ByVal TipoStampa As String, ByVal strNominativo As String, Optional ByVal intIDModPagamento As Integer = 0) As Boolean

        Dim sY_seg As String
        Dim sX As String
        Dim path As String
        Dim writer_Start As StreamWriter = Nothing
        Dim writer_dati As StreamWriter = Nothing

        Try

            ' Without an activation code nothing is written; the settings dialog is opened so the
            ' user can enter it.
            If (Mod_CreaFileConfig._CodAttivazioneECR()) Is Nothing Or VerificaLunghezzaNulla.Len2(Mod_CreaFileConfig._CodAttivazioneECR()) = 0 Then

                MessageBoxAutoClose.Show("Codice di Attivazione non inserito!", "Attenzione")
                SelPathFileERC.ShowDialog()
                Return False
            End If

            Dim datiPagamento As New DatiPagamentoECR()
            Dim strMessaggioErrore As String = Nothing

            If TipoStampaRichiedePagamentoECR(TipoStampa) Then

                If TryRicavaDatiPagamentoECR(intIDModPagamento, datiPagamento, strMessaggioErrore) = False Then

                    MessageBox.Show(
                        strMessaggioErrore,
                        "Pagamento non configurato per ECR",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Warning
                    )

                    Return False

                End If

                ' For card payments the cash-tendered and change boxes are reset to zero with the
                ' document's decimal count, because no cash amount is sent.
                If datiPagamento.UsaImportoVersato = False Then
                    txtContante.Text = FormatNumber(0, SQL_intNumDecTotDoc)
                    txtResto.Text = FormatNumber(0, SQL_intNumDecTotDoc)
                End If

            End If

            Dim porta As String
            porta = Trim(_PortaCOM_ECR())
            Dim PathfileFocus As String
            Dim PathfileDati As String
            Dim NomefileFocus As String
            Dim NomefileDati As String
            ' With port "1" the final names are SR_START.001 and SR_DATI.001; the files are first
            ' written under .TXT names and renamed at the end.
            NomefileFocus = "\SR_START." + "00" + porta
            PathfileFocus = "\SR_DATI." + "00" + porta
            NomefileDati = "\SR_START.TXT"
            PathfileDati = "\SR_DATI.TXT"

            ' When no exchange folder is set, only the settings dialog is shown and no file is
            ' written in this branch.
            If _PathFileScambioECR() Is Nothing Or VerificaLunghezzaNulla.Len2(_PathFileScambioECR()) = 0 Then

                MessageBoxAutoClose.Show("impostare percorso salvataggio file scontrino", "Attenzione")
                SelPathFileERC.ShowDialog()
                Return False

            Else
                path = _PathFileScambioECR()
                ' Leftover files from an earlier job are deleted first, because RenameFile throws
                ' when a file with the target name already exists.
                If File.Exists(path + NomefileFocus) Then
                    My.Computer.FileSystem.DeleteFile(path + NomefileFocus)
                End If
                If File.Exists(path + PathfileFocus) Then
                    My.Computer.FileSystem.DeleteFile(path + PathfileFocus)
                End If
                ' StreamWriter creates each file or overwrites an existing one, so old .TXT
                ' content is discarded.
                writer_Start = New StreamWriter(path + NomefileDati)
                writer_dati = New StreamWriter(path + PathfileDati)
                Dim nReparto As Integer
                Dim cod_att As String
                cod_att = Trim(_CodAttivazioneECR)
                writer_Start.WriteLine(cod_att)
                writer_Start.Close()

                Select Case TipoStampa

                    ' A talking receipt starts with two free-text lines, the customer name and the
                    ' tax code, and is closed by "FUNC,N39;" further down.
                    Case ("ScontrinoParlante")
                        Dim str_CF_PIVA As String
                        str_CF_PIVA = "C.F. / P.IVA " & _CF_PivaScontrinoParlante
                        writer_dati.WriteLine("PRNT,:" & strNominativo.Replace(",", ".").Replace(";", ".") & ";")
                        writer_dati.WriteLine("PRNT,:" & str_CF_PIVA & ";")
                        _CF_PivaScontrinoParlante = Nothing

                    Case ("Fattura")
                        ' Invoice header data comes from the customer text boxes, not from
                        ' strNominativo; the document number joins txtNumDoc and cmbNr2.
                        strNominativo = Trim(txtRagSoc_D.Text).Replace(",", ".").Replace(";", ".")
                        Dim indirizzoC As String
                        Dim cittaC As String
                        Dim capC As String
                        Dim cfPiva As String
                        indirizzoC = Trim(txtIndirizzo_D.Text).Replace(",", ".").Replace(";", ".")
                        cittaC = Trim(txtCittà_D.Text).Replace(",", ".").Replace(";", ".")
                        capC = Trim(txtCap_D.Text)
                        cfPiva = Trim(txtCF_D.Text) & " " & Trim(txtPIVA_D.Text)
                        Dim nr As String = Trim(txtNumDoc.Text) & Trim(cmbNr2.Text)

                        indirizzoC = "<" & indirizzoC & " " & cittaC & ","
                        capC = "=" & capC & ","
                        cfPiva = ">" & cfPiva & ","


                        ' Produces a line such as "OPFS,:Name,<Street City,=Postcode,>CF
                        ' PIVA,N12A;" where each prefix marks a field; the invoice is closed by
                        ' "CLFS;" after the payment.
                        writer_dati.WriteLine("OPFS,:" & strNominativo & "," & indirizzoC & capC & cfPiva & "N" & nr & ";")

                    Case ("CancellaInputECR")
                        writer_dati.WriteLine("CLEA;")

                    ' Daily closure sends the Z key and then function 1.
                    Case ("ChiusuraFiscGiornaliera")
                        writer_dati.WriteLine("ZKEY;")
                        writer_dati.WriteLine("FUNC,N1;")

                    Case ("ApriCassettoECR")
                        writer_dati.WriteLine("OPEN;")

                    Case ("InputECR_ChiaveReg")
                        writer_dati.WriteLine("REGK;")

                End Select

                Dim str As String
                Dim nRow As Integer
                Dim qta As Single

                Dim prezzoU As Decimal
                Dim ImportoXQta_Netto As Decimal
                Dim ScontoTot As Decimal
                Dim sconto1 As Decimal
                Dim sconto2 As Decimal
                Dim sconto3 As Decimal
                Dim ImportoXQtaSconti As Decimal
                Dim ImportoTotaleRiga As Decimal
                Dim ImpostaIvaRiga As Decimal
                Dim AliquotaIva As Decimal
                Dim idCodIva As Integer
                Dim idarticolo As Integer
                Dim isResoRiga As Boolean

                Dim strDescrArticolo As String
                Dim str_sconto As String

                ' The rows are written for every TipoStampa, including closure, drawer opening and
                ' clearing, so whatever is in dgDettagli is always sent.
                For nRow = 0 To dgDettagli.RowCount - 1

                    ' Commas are replaced with dots because the comma separates fields in the
                    ' register commands.
                    strDescrArticolo = dgDettagli(nCol_Descrizione, nRow).Value.Replace(",", ".")

                    qta = dgDettagli(nCol_Quantità, nRow).Value

                    prezzoU = dgDettagli(nCol_PrzUnit4dec, nRow).Value
                    sconto1 = dgDettagli(nCol_Sconto1, nRow).Value
                    sconto2 = dgDettagli(nCol_Sconto2, nRow).Value
                    sconto3 = dgDettagli(nCol_Sconto3, nRow).Value

                    ImportoXQta_Netto = 0
                    ScontoTot = 0

                    ' Passing a quantity of 1 makes the result the discounted amount for one unit;
                    ' the real quantity is sent separately in the Q field. The two output
                    ' variables are reset to zero before each call.
                    ImportoXQtaSconti = CalcImportXQtaESconti(prezzoU, 1, sconto1, sconto2, sconto3, ImportoXQta_Netto, ScontoTot)

                    idCodIva = dgDettagli(nCol_IDCodIva, nRow).Value
                    idarticolo = dgDettagli(nCol_IDarticolo, nRow).Value

                    nReparto = Convert.ToInt32(dgDettagli(ncol_NumReparto, nRow).Value)

                    AliquotaIva = SQL_RicavaAliqIva(idCodIva)
                    ' The P field is built from ImportoTotaleRiga, derived from the discounted
                    ' unit amount and the tax that CalcImpostaRiga returns for the row's VAT code.
                    ImpostaIvaRiga = CalcImpostaRiga(idCodIva, ImportoXQtaSconti)
                    ImportoTotaleRiga = CalcImportoTotaleRiga(ImportoXQtaSconti, ImpostaIvaRiga)
                    ' Formatting with N2 and assigning back to the Decimal rounds the amount to
                    ' two decimals, so with a comma separator 12.5 becomes "12,50" in str.
                    ImportoTotaleRiga = String.Format("{0:N2}", ImportoTotaleRiga)
                    str = Convert.ToString(ImportoTotaleRiga)

                    ' Return rows get a trailing ",R" in their PLUD line.
                    If dgDettagli(ncol_reso, nRow).Value Then
                        isResoRiga = True
                    Else
                        isResoRiga = False
                    End If

                    ' The price format depends on the model: "12,50" is sent as "12.50" to DITRON
                    ' and as "1250" to other models.
                    If _LeggiModelloECR = "DITRON" Then
                        str_sconto = str.ToString.Replace(",", ".")
                    Else
                        str_sconto = EliminaVirgolaDalPrezzo(str)
                    End If

                    Dim str_qta As String
                    str_qta = Convert.ToString(qta)
                    ' The quantity always uses a dot, so 1,5 is sent as Q1.5.
                    str_qta = str_qta.ToString.Replace(",", ".")
                    'alcuni ECR come Ditron non gestisconoi codici iva in questo modo

                    If _LeggiModelloECR = "DITRON" Or
                       _LeggiModelloECR = "OLIVETTI" Then

                        ' The string is converted to a number for the comparison; a negative row
                        ' total is sent as a COST line with the minus sign removed instead of a
                        ' sale line.
                        If str_sconto < 0 Then


                            writer_dati.WriteLine("COST, V" & str_sconto.Replace("-", "") & " ;")

                        Else
                            '0 PLUD,C1,N01,P2,00,Q1,00,:Articolo prova,Z2,I22.00;

                            Dim str_articolo_ECR As String
                            ' The register takes at most 28 characters of description on the sale
                            ' line; the rest follows as PRNT lines.
                            If strDescrArticolo.Length > 28 Then
                                str_articolo_ECR = strDescrArticolo.Substring(0, 28)
                            Else
                                str_articolo_ECR = strDescrArticolo
                            End If
                            ' DITRON and OLIVETTI lines carry Z2 and no VAT rate, unlike the other
                            ' models below.
                            writer_dati.WriteLine("PLUD,C1,N" & nReparto & ",P" & str_sconto & ",Q" & str_qta & ",:" & str_articolo_ECR & ",Z2" & If(isResoRiga = True, ",R", Nothing) & ";")

                            If strDescrArticolo.Length > 28 Then
                                'per stamapre anche più di 28 caratteri della descrizione ma il nec carica a schermo solo 28 caratteri
                                Dim str_dec As String
                                ' The remainder is split into 28-character PRNT lines: a
                                ' 70-character description gives the sale line with 28 characters,
                                ' then PRNT lines of 28 and 14.
                                str_dec = strDescrArticolo.Substring(28)
                                Do While (str_dec.Length > 28)
                                    Dim strp = str_dec.Substring(0, 28)
                                    writer_dati.WriteLine("PRNT,:" & strp & ";")
                                    str_dec = str_dec.Substring(28)
                                Loop
                                If str_dec.Length > 0 Then
                                    writer_dati.WriteLine("PRNT,:" & str_dec & ";")
                                End If

                            End If
                        End If
                    Else
                        If str_sconto < 0 Then


                            writer_dati.WriteLine("COST, V" & str_sconto.Replace("-", "") & " ;")

                        Else
                            '0 PLUD,C1,N01,P2,00,Q1,00,:Articolo prova,Z2,I22.00;
                            AliquotaIva = CDec(FormatNumber(AliquotaIva, 0))
                            Dim str_articolo_ECR As String
                            If strDescrArticolo.Length > 28 Then
                                str_articolo_ECR = strDescrArticolo.Substring(0, 28)
                            Else
                                str_articolo_ECR = strDescrArticolo
                            End If
                            writer_dati.WriteLine("PLUD,C1,N" & nReparto & ",P" & str_sconto & ",Q" & str_qta & ",:" & str_articolo_ECR & ",I" & AliquotaIva & ".00 " & If(isResoRiga = True, ",R", Nothing) & ";")

                            If strDescrArticolo.Length > 28 Then
                                'per stamapre anche più di 28 caratteri della descrizione ma il nec carica a schermo solo 28 caratteri
                                Dim str_dec As String
                                str_dec = strDescrArticolo.Substring(28)
                                Do While (str_dec.Length > 28)
                                    Dim strp = str_dec.Substring(0, 28)
                                    writer_dati.WriteLine("PRNT,:" & strp & ";")
                                    str_dec = str_dec.Substring(28)
                                Loop
                                If str_dec.Length > 0 Then
                                    writer_dati.WriteLine("PRNT,:" & str_dec & ";")
                                End If

                            End If
                        End If
                    End If
                Next


                ' An empty total-discount label counts as no discount.
                If (VerificaLunghezzaNulla.Len2(lblScontoTot.Text)) = 0 Then
                    ScontoTot = CDec(0)
                Else
                    ScontoTot = CDec(lblScontoTot.Text)
                End If

                ' Only a positive overall discount is sent, as a percentage line "DOST,%" with a
                ' dot decimal, for example DOST,%10.00.
                If Not ScontoTot = 0 And ScontoTot > 0 Then
                    ScontoTot = String.Format("{0:N2}", ScontoTot)
                    str = Convert.ToString(ScontoTot)
                    str = String.Format("{0:N2}", str)
                    str_sconto = str.ToString.Replace(",", ".")

                    writer_dati.WriteLine("DOST,%" & str_sconto & ";")

                End If

                'CHIUSURA

                Dim ValSaldatoEcr As String

                ValSaldatoEcr = EliminaVirgolaDalPrezzo(txtSaldato.Text)

                ' Cancelling writes function 25 after the rows instead of a payment line.
                If TipoStampa = "AnnullaScontrino" Then
                    'annulla scontrino
                    writer_dati.WriteLine("FUNC,N25;")
                    MessageBoxAutoClose.Show("Scontrino annullato!", "Attenzione")

                ElseIf TipoStampaRichiedePagamentoECR(TipoStampa) Then

                    Dim validModalitaPagamento As Decimal
                    Dim strErroreComandoPagamento As String = Nothing
                    Dim comandoPagamento As String

                    ' An empty cash-tendered box counts as zero, which produces a plain "CASH;"
                    ' for cash payments.
                    If VerificaLunghezzaNulla.Len2(txtContante.Text) = 0 Then
                        validModalitaPagamento = 0
                    Else
                        validModalitaPagamento = Convert.ToDecimal(txtContante.Text)
                    End If

                    comandoPagamento =
        CreaComandoPagamentoECR(
            datiPagamento,
            validModalitaPagamento,
            strErroreComandoPagamento
        )

                    ' On a payment error the data file is closed but left under its .TXT name,
                    ' since the renaming at the end is skipped.
                    If VerificaLunghezzaNulla.Len2(comandoPagamento) = 0 Then

                        writer_dati.Close()

                        MessageBox.Show(
                strErroreComandoPagamento,
                "Errore comando pagamento ECR",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error
            )

                        Return False

                    End If

                    writer_dati.WriteLine(comandoPagamento)

                End If


                If TipoStampa = "Fattura" Then
                    writer_dati.WriteLine("CLFS;")

                ElseIf TipoStampa = "ScontrinoParlante" Then
                    writer_dati.WriteLine("FUNC,N39;")

                End If
                ' The writer must be closed before the rename and copy below can use the file.
                writer_dati.Close()

            End If

            ' RenameFile takes only the new file name, so the leading backslash is stripped; the
            ' start file is renamed before the data file.
            If File.Exists(path + NomefileDati) Then
                sY_seg = Replace(NomefileFocus, "\", "", , , CompareMethod.Binary)
                My.Computer.FileSystem.RenameFile(path + NomefileDati, sY_seg)
            End If
            If File.Exists(path + PathfileDati) Then

                ' CopyFile without overwrite throws if the target exists, so the previous
                ' SR_DATI_TEST.TXT copy is deleted first; the copy keeps the last job readable
                ' after the rename.
                If File.Exists(path + "\" + "SR_DATI_TEST.TXT") Then
                    My.Computer.FileSystem.DeleteFile(path + "\" + "SR_DATI_TEST.TXT")
                End If
                My.Computer.FileSystem.CopyFile(path + PathfileDati, path + "\" + "SR_DATI_TEST.TXT")
                sX = Replace(PathfileFocus, "\", "", , , CompareMethod.Binary)
                My.Computer.FileSystem.RenameFile(path + PathfileDati, sX)
            End If


            Return True

        Catch ex As Exception

            If writer_Start IsNot Nothing Then writer_Start.Dispose()
            If writer_dati IsNot Nothing Then writer_dati.Dispose()

            MessageBox.Show(
        "Errore durante la generazione dei file per il registratore di cassa." & vbNewLine &
        "Verificare il percorso di scambio e la configurazione RTSWPOS1." & vbNewLine &
        "Dettaglio errore: " & ex.Message,
        "Errore stampa scontrino",
        MessageBoxButtons.OK,
        MessageBoxIcon.Error
    )

            Return False

        End Try


    End Function

    ''' <summary>
    ''' Splits a price on commas and joins the first part with the last one, so "12,50" becomes
    ''' "1250"; only the first and the last parts are kept.
    ''' </summary>
    Public Function EliminaVirgolaDalPrezzo(ByVal strPrezzo As String) As String

        Dim intCJ As Integer = 0
        Dim strDescValSenzaVirgola As String
        Dim strDecimali As String

        '11/11/2020
        Dim str() As String = strPrezzo.Split(",")
        Dim s As String
        strDecimali = ""

        For Each s In str

            If intCJ = 0 Then

                strDecimali = s

            Else

                strDescValSenzaVirgola = strDecimali + s

            End If

            intCJ = intCJ + 1

        Next

        Return strDescValSenzaVirgola

    End Function


    '********************    SCONTI/QTA/Correzione DISPLAY ***********************

    Private Sub btnUp_Click(sender As Object, e As EventArgs) Handles btnUp.Click

        _up()
    End Sub
    ''' <summary>
    ''' Moves the selection one row up in the same column; on the first row nothing changes.
    ''' </summary>
    Private Sub _up()

        If dgDettagli.RowCount <> 0 Then

            Dim cm As DataGridViewCell = dgDettagli.CurrentCell
            Dim RigaCorrenteGrid As Integer = cm.RowIndex
            Dim Col As Integer = cm.ColumnIndex

            If RigaCorrenteGrid <> 0 Then

                Dim intRow As Integer = RigaCorrenteGrid - 1

                dgDettagli.Item(Col, intRow).Selected = True

            End If

        End If

        ' Focus goes back to the barcode box so scanning can continue, unless typing into the grid
        ' is enabled.
        If chkAbilitaScritturaInDg.Checked = False Then
            txtBarcode.Focus()
        End If


    End Sub

    Private Sub btnDown_Click(sender As Object, e As EventArgs) Handles btnDown.Click

        _down()

    End Sub
    ''' <summary>
    ''' Moves the selection one row down in the same column; on the last row nothing changes.
    ''' </summary>
    Private Sub _down()
        Dim MaxRighe As Integer = dgDettagli.RowCount - 1

        ' MaxRighe is -1 for an empty grid and 0 for a single row; in both cases there is no row
        ' to move to.
        If Not (MaxRighe = 0 Or MaxRighe = -1) Then

            Dim cm As DataGridViewCell = dgDettagli.CurrentCell
            Dim RigaCorrenteGrid As Integer = cm.RowIndex
            Dim intRow As Integer
            Dim Col As Integer = cm.ColumnIndex

            If RigaCorrenteGrid <> MaxRighe Then

                intRow = RigaCorrenteGrid + 1

                dgDettagli.Item(Col, intRow).Selected = True

            End If

        End If

        ' As in _up, the barcode box takes focus back unless typing into the grid is enabled.
        If chkAbilitaScritturaInDg.Checked = False Then
            txtBarcode.Focus()
        End If


    End Sub

    ''' <summary>
    ''' Filters keys typed into the quantity display: digits, backspace, code 24, dot and comma are
    ''' kept, other keys are replaced by code 0, and "*" confirms the quantity.
    ''' </summary>
    Private Sub txtDisplay_KeyPress(sender As Object, e As KeyPressEventArgs)
        Dim KeyAscii As Short = Asc(e.KeyChar)

        If (KeyAscii < 48 And KeyAscii <> 24 And KeyAscii <> 8 And (e.KeyChar) <> "." And (e.KeyChar) <> "," And (e.KeyChar) <> "€") Then
            KeyAscii = 0
        ElseIf (KeyAscii > 57) Then
            KeyAscii = 0

        End If


        ' A dot is turned into a comma, so the display always uses the comma as decimal separator.
        If (e.KeyChar) = "." Then
            KeyAscii = 44

        End If

        ' "*" is below 48 and is itself replaced by code 0, but first it applies the typed
        ' quantity to the current row.
        If (e.KeyChar) = "*" Then
            Call CalcolaQtaInserita()
        End If

        ' A second comma is refused: with "2,5" shown, another "." or "," is replaced by code 0.
        If KeyAscii = 44 And (txtDisplay.Text.IndexOf(",")) > 0 Then
            KeyAscii = 0
        End If

        e.KeyChar = Chr(KeyAscii)

    End Sub

    ''' <summary>
    ''' True when the trimmed display text contains a lowercase "x".
    ''' </summary>
    Function VerificaCarattereXInserito()

        If Trim(txtDisplay.Text).Contains("x") Then

            VerificaCarattereXInserito = True

        Else

            VerificaCarattereXInserito = False

        End If

    End Function

    ''' <summary>
    ''' Applies the number in the display as quantity of the current grid row, then recalculates the
    ''' row, refreshes the display description and reselects the display.
    ''' </summary>
    Sub CalcolaQtaInserita()

        Try
            ' With no rows or an empty display nothing happens and ModificaQta stays unchanged.
            If dgDettagli.RowCount = 0 Then Exit Sub

            If VerificaLunghezzaNulla.Len2(txtDisplay.Text) = 0 Then Exit Sub

            ModificaQta = True

            Dim qta As Single

            Dim intRow As Integer = dgDettagli.CurrentCell.RowIndex
            ' Text that does not convert to a number throws here, so the row is left unchanged and
            ' the catch below clears the display.
            qta = Convert.ToSingle(txtDisplay.Text)
            dgDettagli(nCol_Quantità, intRow).Value = qta

            Dim PrezzoUnit As Decimal = CDec(dgDettagli(nCol_PrzUnit4dec, intRow).Value)

            Call CalcoliInDettagli(intRow)
            Call ScriviDescrizioneDisplay(intRow)

            Call selezionaDisplay()

        Catch ex As Exception
            ' The display is emptied and refocused so the user can type the quantity again.
            MessageBoxAutoClose.Show("Caratteri digitati non validi!", "Attenzione")
            txtDisplay.Text = Nothing
            txtDisplay.Focus()

        End Try

    End Sub


End Class
