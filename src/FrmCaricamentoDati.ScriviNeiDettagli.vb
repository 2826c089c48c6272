' Brings the lines of one document from the remote side into a local document header that the
' caller has already created, so the caller must supply both the local ID it got and the remote ID
' it copied from. ScriviNeiDettagli reads every remote line of that document into one DataSet. It
' turns each line into a call to SQL_RegistraDettagliDoc, with nulls replaced by defaults, and
' then counts what the local table holds for the local ID. The Boolean result is the only report
' of success, and nothing already written is rolled back when it is False.
Partial Public Class FrmCaricamentoDati
    Inherits System.Windows.Forms.Form

    '''''''''''''''''''''DETTAGLI DEL DOCUMENTO''''''''''''''''''''''''''''
    ''' <summary>
    ''' Copies the web document's lines (TabDocumenti_Dettaglio) to the local document through
    ''' SQL_RegistraDettagliDoc, the counterpart of InsWeb_TabDocumenti_Dettaglio. The article is
    ''' looked up locally by its code, as in ScriviMOvimentiDocSpostamento, because the movements
    ''' written next read IDArticolo from these lines. Returns True when the local line count of the
    ''' document equals the number of lines fetched, in the same way as ScriviInTabPagamenti.
    ''' </summary>
    Function ScriviNeiDettagli(ByVal intIDDocLocale As Integer, intIDDocWeb As Integer,
                               strCodDocumento As String, intIDAnagrafica As Integer,
                               strRagSociale_Nominativo As String, intTipoContatto As Integer, dteDataDocumento As Date,
                               intIDUtenteCorrente As Integer, strNumFattFornitore As String, dteDataFattFornitore As Nullable(Of Date)) As Boolean

        Dim DS_Dettagli As New DataSet
        ' TabDocumenti_Dettaglio has no EffettuatoDa: the header query already kept only other sites' documents.
        Dim strSqlDettagli As String = "SELECT * FROM TabDocumenti_Dettaglio WHERE IDDocumento = '" & intIDDocWeb & "'"
        ' The filter matches IDDocumento to the remote ID, so the DataSet holds only that
        ' document's lines. With no lines the loop does nothing and the count check alone decides
        ' the result.
        DS_Dettagli = myServiceEvraLix._DataSet(strSqlDettagli, "TabDocumenti_Dettaglio")

        ' Rows are written in the order the DataSet returns them, one call per row. A missing
        ' AnnoDocumento is the only default taken from the arguments: it becomes the year of
        ' dteDataDocumento, so a header dated any day of year N gives N. The trailing arguments
        ' are the same for every line: intIDAnagrafica from the caller, then literal 0, empty
        ' string and Nothing. Only Scadenza and DataProduzioneLotto go through ToNullableDate.
        For Each row As DataRow In DS_Dettagli.Tables(0).Rows

            ' Lines without an article code (descriptions, notes) keep IDArticolo 0.
            Dim strCodiceArticolo As String = row("CodiceArticolo").ToString
            Dim intIDArticolo As Integer = 0
            If Len2(strCodiceArticolo) > 0 Then
                ' Apici is applied to the code before it is placed inside the quoted literal. The
                ' value returned goes straight into the line as IDArticolo, with no separate check
                ' that an article with that code was found.
                intIDArticolo = cl._sqlScalar_int("SELECT IDArticolo FROM ARTICOLI WHERE CodiceArticolo ='" & Apici(strCodiceArticolo) & "'", Nothing)
            End If

            ' Same null defaults as the upload: numbers 0, flags False, a missing lot Nothing.
            SQL_RegistraDettagliDoc(intIDDocLocale, CInt(row("IDTipoDocumento")), row("NumeroDocumento").ToString,
                                    strCodiceArticolo, row("Descrizione").ToString, row("Categoria").ToString, row("UnitàMisura").ToString,
                                    If(row("AliquotaIVA") Is DBNull.Value, 0, row("AliquotaIVA")),
                                    If(row("Quantità") Is DBNull.Value, 0, row("Quantità")),
                                    If(row("Listino") Is DBNull.Value, 0, row("Listino")),
                                    If(row("PrezzoUnitario") Is DBNull.Value, 0, row("PrezzoUnitario")),
                                    If(row("EcoContributo") Is DBNull.Value, 0, row("EcoContributo")),
                                    If(row("Sconto1") Is DBNull.Value, 0, row("Sconto1")),
                                    If(row("Sconto2") Is DBNull.Value, 0, row("Sconto2")),
                                    If(row("Sconto3") Is DBNull.Value, 0, row("Sconto3")),
                                    If(row("TotaleImposta") Is DBNull.Value, 0, row("TotaleImposta")),
                                    If(row("TotaleImponibile") Is DBNull.Value, 0, row("TotaleImponibile")),
                                    intIDArticolo,
                                    If(row("IDCodiceIva") Is DBNull.Value, 0, row("IDCodiceIva")),
                                    If(row("AnnoDocumento") Is DBNull.Value, dteDataDocumento.Year, row("AnnoDocumento")),
                                    If(row("IDCategorie") Is DBNull.Value, 0, row("IDCategorie")),
                                    If(row("percRicarico") Is DBNull.Value, 0, row("percRicarico")),
                                    If(row("PrezzoAcquisto") Is DBNull.Value, 0, row("PrezzoAcquisto")),
                                    If(row("Provvigione") Is DBNull.Value, 0, row("Provvigione")),
                                    If(row("CalcRitAcconto") Is DBNull.Value, False, row("CalcRitAcconto")),
                                    If(row("IDMagazzino") Is DBNull.Value, 0, row("IDMagazzino")),
                                    If(row("IDTipoConto") Is DBNull.Value, 0, row("IDTipoConto")),
                                    If(row("IDDocIncluso") Is DBNull.Value, 0, row("IDDocIncluso")),
                                    If(row("IDTipoDocIncluso") Is DBNull.Value, 0, row("IDTipoDocIncluso")),
                                    If(row("Scarica") Is DBNull.Value, False, row("Scarica")),
                                    If(row("Carica") Is DBNull.Value, False, row("Carica")),
                                    If(row("SerialeLotto") Is DBNull.Value, Nothing, row("SerialeLotto").ToString),
                                    ToNullableDate(row("Scadenza")),
                                    If(row("IDTipologiaArticolo") Is DBNull.Value, 0, row("IDTipologiaArticolo")),
                                    If(row("NumReparto") Is DBNull.Value, 0, row("NumReparto")),
                                    If(row("IDTaglia") Is DBNull.Value, 0, row("IDTaglia")),
                                    If(row("IDColore") Is DBNull.Value, 0, row("IDColore")),
                                    row("Taglia").ToString, row("Colore").ToString,
                                    If(row("IdFornitoreRiferimento") Is DBNull.Value, 0, row("IdFornitoreRiferimento")),
                                    row("NomeFornitoreRiferimento").ToString,
                                    ToNullableDate(row("DataProduzioneLotto")),
                                    If(row("QtaConsegnata") Is DBNull.Value, 0, row("QtaConsegnata")),
                                    If(row("QtaDaConsegnare") Is DBNull.Value, 0, row("QtaDaConsegnare")),
                                    If(row("IDCentroDicosto") Is DBNull.Value, 0, row("IDCentroDicosto")),
                                    If(row("Reso") Is DBNull.Value, False, row("Reso")),
                                    If(row("NumColli") Is DBNull.Value, 0, row("NumColli")),
                                    False,
                                    If(row("TotImponibileRicavo") Is DBNull.Value, 0, row("TotImponibileRicavo")),
                                    intIDAnagrafica, 0, "", Nothing, 0, 0)
        Next

        ' Counts every local line of the local document and compares it with the lines fetched.
        Dim intContaRighe As Integer = cl._sqlScalar_int("SELECT COUNT (IDRiga) FROM TabDocumenti_Dettaglio WHERE IDDocumento ='" & intIDDocLocale & "'", Nothing)
        ' The count covers the local document as a whole, not just the rows written in this call.
        ' Example: three lines fetched and three counted gives True. If the local document already
        ' held two lines, the count is five and the result is False, although all three were
        ' written. No lines fetched and none counted gives True.
        If DS_Dettagli.Tables(0).Rows.Count = intContaRighe Then
            ScriviNeiDettagli = True
        Else
            ScriviNeiDettagli = False
        End If

    End Function

End Class
