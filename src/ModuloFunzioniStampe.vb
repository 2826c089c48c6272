Imports System.Data.SqlClient
Imports System.Text
Partial Module ModuloFunzioniStampe
    ''' <summary>
    ''' Holds the last IBAN read by RecuperaDatiAzienda, with " - " and the bank name appended when
    ''' a name is present. The code here only assigns it and never clears it, so after a call that
    ''' finds no IBAN it still holds the value from an earlier call.
    ''' </summary>
    Private strIBAN_Azienda As String

    ''' <summary>
    ''' Reads the company row for intIDAzienda and returns the multi-line header text.
    ''' intIDDocFattura only decides whether bank details are added and which bank row is read. Each
    ''' field becomes Nothing when missing or empty, and otherwise becomes a labelled piece ending
    ''' in a space, so pieces can be joined directly, since VB treats Nothing as an empty string in
    ''' "&amp;".
    ''' </summary>
    Public Function RecuperaDatiAzienda(intIDAzienda As Integer, intIDDocFattura As Integer) As String

        Dim strDatiAziendaTestata As String
        Dim strProvinciaAzienda As String = Nothing
        Dim strCapAzienda As String = Nothing
        Dim strIndicaIndirizzoAzienda As String = Nothing
        Dim strIndirizzoSedeAzienda As String = Nothing
        Dim CapSedeAzienda As String = Nothing
        Dim strCittàSedeAzienda As String = Nothing
        Dim CittàAzienda As String = Nothing
        Dim strIndirizzoSede2Azienda As String = Nothing
        Dim CapSede2Azienda As String = Nothing
        Dim strCittàSede2Azienda As String = Nothing
        Dim strProvinciaSede2Azienda As String = Nothing

        Dim strFaxAzienda As String = Nothing
        Dim strEmailAzienda As String = Nothing
        Dim strTelefonoAzienda_1 As String = Nothing
        Dim strTelefonoAzienda_2 As String = Nothing
        Dim strDatiBancari_AziendaIBAN As String = Nothing
        Dim strDatiBancari_AziendaBIC As String = Nothing
        Dim strDenominazioneBanca As String = Nothing
        Dim strProvinciaSedeAzienda As String = Nothing
        Dim strNumCCIAA As String = Nothing
        Dim strSitoWeb As String = Nothing
        Dim strPartitaIva As String = Nothing
        Dim strCodiceFiscaleAzienda As String = Nothing
        Dim strCapitaleSociale As String = Nothing

        Dim SelectStringAZ As String
        ' The company id goes in as a parameter, and the connection is open only around the Fill,
        ' so everything below works on the in-memory DataSet.
        SelectStringAZ = "SELECT * FROM AZIENDA WHERE IDAzienda = @IDAzienda"
        Dim conn As New SqlConnection(DB_connessione.strConnServer)
        Dim da As New SqlDataAdapter(SelectStringAZ, conn)
        da.SelectCommand.Parameters.AddWithValue("@IDAzienda", intIDAzienda)
        Dim ds As New DataSet()
        conn.Open()
        da.Fill(ds, "AZIENDA")
        conn.Close()
        Dim _righeDB As Integer
        ' With no matching row this is -1 and the loop never runs, leaving strDatiAziendaTestata
        ' as Nothing; with several rows each pass overwrites every variable, so the last row
        ' decides the result.
        _righeDB = ds.Tables(0).Rows.Count - 1

        For i = 0 To _righeDB

            ' Indirizzo and Città are checked only for DBNull and are not trimmed, so an empty
            ' string still yields a single space rather than Nothing.
            If ds.Tables(0).Rows(i)("Indirizzo") Is DBNull.Value Then
                strIndicaIndirizzoAzienda = Nothing
            Else : strIndicaIndirizzoAzienda = (ds.Tables(0).Rows(i)("Indirizzo") & " ")

            End If

            ' Cap is checked for empty text but not trimmed; for example "20100" becomes "20100 "
            ' and "" becomes Nothing.
            If ds.Tables(0).Rows(i)("Cap") Is DBNull.Value Then
                strCapAzienda = Nothing

            ElseIf ds.Tables(0).Rows(i)("Cap") = "" Then
                strCapAzienda = Nothing

            Else : strCapAzienda = (ds.Tables(0).Rows(i)("Cap") & " ")
            End If

            If ds.Tables(0).Rows(i)("Città") Is DBNull.Value Then
                CittàAzienda = Nothing
            Else : CittàAzienda = (ds.Tables(0).Rows(i)("Città") & " ")
            End If

            ' The province is trimmed and wrapped in brackets with a trailing space, so "MI "
            ' becomes "(MI) ". The SO and _Sede2 provinces below follow the same rule.
            If ds.Tables(0).Rows(i)("Provincia") Is DBNull.Value Then
                strProvinciaAzienda = Nothing

            ElseIf ds.Tables(0).Rows(i)("Provincia") = "" Then
                strProvinciaAzienda = Nothing

            Else : strProvinciaAzienda = "(" & Trim(ds.Tables(0).Rows(i)("Provincia")) & ") "
            End If

            ' The phones get a "Tel. " label and the fax a "Fax. " label, so all three print side
            ' by side on one line as "Tel. x Tel. y Fax. z ".
            If ds.Tables(0).Rows(i)("Telefono1") Is DBNull.Value Then
                strTelefonoAzienda_1 = Nothing
            ElseIf ds.Tables(0).Rows(i)("Telefono1") = "" Then
                strTelefonoAzienda_1 = Nothing

            Else : strTelefonoAzienda_1 = "Tel. " & Trim(ds.Tables(0).Rows(i)("Telefono1")) & " "
            End If

            If ds.Tables(0).Rows(i)("Telefono2") Is DBNull.Value Then
                strTelefonoAzienda_2 = Nothing
            ElseIf ds.Tables(0).Rows(i)("Telefono2") = "" Then
                strTelefonoAzienda_2 = Nothing

            Else : strTelefonoAzienda_2 = "Tel. " & Trim(ds.Tables(0).Rows(i)("Telefono2")) & " "
            End If

            If ds.Tables(0).Rows(i)("Fax") Is DBNull.Value Then
                strFaxAzienda = Nothing
            ElseIf ds.Tables(0).Rows(i)("Fax") = "" Then
                strFaxAzienda = Nothing

            Else : strFaxAzienda = "Fax. " & Trim(ds.Tables(0).Rows(i)("Fax")) & " "
            End If

            ' The SO columns and the _Sede2 columns form two further address blocks. They are
            ' gathered separately because the header prints one, the other or both, depending on
            ' which are filled (see the layout choice after the bank block).
            If ds.Tables(0).Rows(i)("IndirizzoSO") Is DBNull.Value Then
                strIndirizzoSedeAzienda = Nothing
            ElseIf ds.Tables(0).Rows(i)("IndirizzoSO") = "" Then
                strIndirizzoSedeAzienda = Nothing
            Else : strIndirizzoSedeAzienda = Trim(ds.Tables(0).Rows(i)("IndirizzoSO")) & " "
            End If

            If ds.Tables(0).Rows(i)("CapSO") Is DBNull.Value Then
                CapSedeAzienda = Nothing
            ElseIf ds.Tables(0).Rows(i)("CapSO") = "" Then
                CapSedeAzienda = Nothing
            Else : CapSedeAzienda = Trim(ds.Tables(0).Rows(i)("CapSO")) & " "
            End If

            If ds.Tables(0).Rows(i)("CittàSO") Is DBNull.Value Then
                strCittàSedeAzienda = Nothing
            ElseIf ds.Tables(0).Rows(i)("CittàSO") = "" Then
                strCittàSedeAzienda = Nothing
            Else : strCittàSedeAzienda = Trim(ds.Tables(0).Rows(i)("CittàSO")) & " "
            End If

            If ds.Tables(0).Rows(i)("ProvinciaSO") Is DBNull.Value Then
                strProvinciaSedeAzienda = Nothing
            ElseIf ds.Tables(0).Rows(i)("ProvinciaSO") = "" Then
                strProvinciaSedeAzienda = Nothing
            Else : strProvinciaSedeAzienda = "(" & Trim(ds.Tables(0).Rows(i)("ProvinciaSO")) & ") "
            End If

            If ds.Tables(0).Rows(i)("Indirizzo_Sede2") Is DBNull.Value Then
                strIndirizzoSede2Azienda = Nothing
            ElseIf ds.Tables(0).Rows(i)("Indirizzo_Sede2") = "" Then
                strIndirizzoSede2Azienda = Nothing
            Else : strIndirizzoSede2Azienda = Trim(ds.Tables(0).Rows(i)("Indirizzo_Sede2")) & " "
            End If

            If ds.Tables(0).Rows(i)("Cap_Sede2") Is DBNull.Value Then
                CapSede2Azienda = Nothing
            ElseIf ds.Tables(0).Rows(i)("Cap_Sede2") = "" Then
                CapSede2Azienda = Nothing
            Else : CapSede2Azienda = Trim(ds.Tables(0).Rows(i)("Cap_Sede2")) & " "
            End If

            If ds.Tables(0).Rows(i)("Città_Sede2") Is DBNull.Value Then
                strCittàSede2Azienda = Nothing
            ElseIf ds.Tables(0).Rows(i)("Città_Sede2") = "" Then
                strCittàSede2Azienda = Nothing
            Else : strCittàSede2Azienda = Trim(ds.Tables(0).Rows(i)("Città_Sede2")) & " "
            End If

            If ds.Tables(0).Rows(i)("Provincia_Sede2") Is DBNull.Value Then
                strProvinciaSede2Azienda = Nothing
            ElseIf ds.Tables(0).Rows(i)("Provincia_Sede2") = "" Then
                strProvinciaSede2Azienda = Nothing
            Else : strProvinciaSede2Azienda = "(" & Trim(ds.Tables(0).Rows(i)("Provincia_Sede2")) & ") "
            End If

            ' The CCIAA number carries no label and prints right after the codice fiscale on the
            ' tax line.
            If ds.Tables(0).Rows(i)("NumCCIAA") Is DBNull.Value Then
                strNumCCIAA = Nothing
            ElseIf ds.Tables(0).Rows(i)("NumCCIAA") = "" Then
                strNumCCIAA = Nothing
            Else : strNumCCIAA = Trim(ds.Tables(0).Rows(i)("NumCCIAA")) & " "
            End If

            ' E-mail and web site get "e-mail: " and "web: " labels and share one line, web first.
            If ds.Tables(0).Rows(i)("Email") Is DBNull.Value Then
                strEmailAzienda = Nothing
            ElseIf ds.Tables(0).Rows(i)("Email") = "" Then
                strEmailAzienda = Nothing
            Else : strEmailAzienda = "e-mail: " & Trim(ds.Tables(0).Rows(i)("Email")) & " "
            End If

            ' Partita IVA and codice fiscale are tested with Len2 rather than against "", and a
            ' zero result suppresses the labelled piece.
            If ds.Tables(0).Rows(i)("PartitaIVA") Is DBNull.Value Then
                strPartitaIva = Nothing
            ElseIf Len2(ds.Tables(0).Rows(i)("PartitaIVA")) = 0 Then
                strPartitaIva = Nothing
            Else : strPartitaIva = "P.Iva: " & Trim(ds.Tables(0).Rows(i)("PartitaIVA")) & " "
            End If

            If ds.Tables(0).Rows(i)("SitoWeb") Is DBNull.Value Then
                strSitoWeb = Nothing
            ElseIf ds.Tables(0).Rows(i)("SitoWeb") = "" Then
                strSitoWeb = Nothing

            Else : strSitoWeb = "web: " & Trim(ds.Tables(0).Rows(i)("SitoWeb")) & " "
            End If

            If ds.Tables(0).Rows(i)("CodiceFiscale") Is DBNull.Value Then
                strCodiceFiscaleAzienda = Nothing

            ElseIf Len2(ds.Tables(0).Rows(i)("CodiceFiscale")) = 0 Then
                strCodiceFiscaleAzienda = Nothing

            Else : strCodiceFiscaleAzienda = "Codice Fiscale: " & Trim(ds.Tables(0).Rows(i)("CodiceFiscale")) & " "
            End If

            ' Capital is dropped when null, when empty, or when its text is exactly "0,00". Any
            ' other text, such as "0.00", prints with the "Capitale sociale: " label.
            If ds.Tables(0).Rows(i)("CapitaleSociale") Is DBNull.Value Then
                strCapitaleSociale = Nothing
            ElseIf ds.Tables(0).Rows(i)("CapitaleSociale") = "" Then
                strCapitaleSociale = Nothing
            ElseIf ds.Tables(0).Rows(i)("CapitaleSociale").ToString = "0,00" Then
                strCapitaleSociale = Nothing
            Else : strCapitaleSociale = "Capitale sociale: " & Trim(ds.Tables(0).Rows(i)("CapitaleSociale")) & " "
            End If

            Dim intTipoDoc As Integer
            ' The document type is read inside the row loop and only chooses whether bank data is
            ' added. For any type outside 2, 5, 6, 7 and 16 the bank variables stay Nothing and
            ' the bank lines print empty.
            intTipoDoc = cl._sqlScalar_int("SELECT TipoDocumento FROM TabDocumenti WHERE IDDocumento = '" & intIDDocFattura & "'", Nothing)

            Select Case intTipoDoc
                Case 2, 6, 7, 5, 16
                    Dim intIDBanca As Integer
                    intIDBanca = cl._sqlScalar_int("SELECT IDBanca FROM TabDocumenti WHERE IDDocumento = '" & intIDDocFattura & "'", Nothing)

                    Dim sSE As String
                    Dim dsB As New DataSet
                    ' An Integer compared with Nothing is compared with 0, so this branch runs
                    ' when the document has a non-zero IDBanca. With 0, the query instead takes
                    ' the bank row marked Predefinito for IDAnagrafica '0'.
                    If intIDBanca <> Nothing Then
                        sSE = "SELECT IBAN, BIC, NomeBanca FROM TabBanche WHERE IDBanca = '" & intIDBanca & "'"
                    Else
                        sSE = "SELECT IBAN, BIC, NomeBanca FROM TabBanche WHERE IDAnagrafica = '0' AND Predefinito = 'True'"
                    End If
                    dsB = cl._DataSet(sSE, "TabBanche")

                    Dim _righeDBFattura As Integer
                    ' Bank rows are walked like company rows: each pass overwrites IBAN, bank name
                    ' and BIC, so when several rows match, the last one wins. With no rows all
                    ' three stay Nothing.
                    _righeDBFattura = dsB.Tables(0).Rows.Count - 1

                    For iK = 0 To _righeDBFattura

                        If dsB.Tables(0).Rows(iK)("IBAN") Is DBNull.Value Then
                            strDatiBancari_AziendaIBAN = Nothing
                        ElseIf dsB.Tables(0).Rows(iK)("IBAN") = "" Then
                            strDatiBancari_AziendaIBAN = Nothing
                        Else
                            ' The printed IBAN carries the "IBAN: " label, while strIBAN_Azienda
                            ' receives the bare trimmed value.
                            strDatiBancari_AziendaIBAN = "IBAN: " & Trim(dsB.Tables(0).Rows(iK)("IBAN"))
                            strIBAN_Azienda = Trim(dsB.Tables(0).Rows(iK)("IBAN")).ToString
                        End If

                        If dsB.Tables(0).Rows(iK)("NomeBanca") Is DBNull.Value OrElse dsB.Tables(0).Rows(iK)("NomeBanca") = "" Then
                            strDenominazioneBanca = Nothing
                        Else : strDenominazioneBanca = Trim(dsB.Tables(0).Rows(iK)("NomeBanca"))
                            ' When a bank name exists, the module field becomes the IBAN followed
                            ' by " - " and the name.
                            strIBAN_Azienda = strIBAN_Azienda & " - " & strDenominazioneBanca
                        End If

                        ' The BIC is prefixed with "- Swift: ", so after the IBAN and the
                        ' separating space the bank line reads "IBAN: x - Swift: y".
                        If dsB.Tables(0).Rows(iK)("BIC") Is DBNull.Value Then
                            strDatiBancari_AziendaBIC = Nothing
                        ElseIf dsB.Tables(0).Rows(iK)("BIC") = "" Then
                            strDatiBancari_AziendaBIC = Nothing

                        Else : strDatiBancari_AziendaBIC = "- Swift: " & Trim(dsB.Tables(0).Rows(iK)("BIC"))
                        End If

                    Next iK
            End Select


            ' Chooses the address layout. When every _Sede2 field is empty, only the SO block
            ' prints; when every SO field is empty, the _Sede2 block takes its line; otherwise
            ' both print on consecutive lines. If both blocks are empty, the first branch runs and
            ' leaves a blank line where the SO block would be.
            If Len(strIndirizzoSede2Azienda) = 0 And _
            Len2(strCittàSede2Azienda) = 0 And _
            Len2(strProvinciaSede2Azienda) = 0 And _
            Len2(CapSede2Azienda) = 0 Then
                ' Line order is: main address, phones and fax, tax data with CCIAA, web and
                ' e-mail, address block, bank name, IBAN with Swift, capital. The vbNewLine
                ' separators are always written, so empty pieces leave blank lines.
                strDatiAziendaTestata = strIndicaIndirizzoAzienda & CittàAzienda & strProvinciaAzienda & strCapAzienda & vbNewLine & strTelefonoAzienda_1 & strTelefonoAzienda_2 & strFaxAzienda & vbNewLine & strPartitaIva & strCodiceFiscaleAzienda & strNumCCIAA & vbNewLine & strSitoWeb & strEmailAzienda & vbNewLine & strIndirizzoSedeAzienda & strCittàSedeAzienda & strProvinciaSedeAzienda & CapSedeAzienda & vbNewLine & strDenominazioneBanca & vbNewLine & strDatiBancari_AziendaIBAN & " " & strDatiBancari_AziendaBIC & vbNewLine & strCapitaleSociale
            ElseIf Len(strIndirizzoSedeAzienda) = 0 And _
              Len2(strCittàSedeAzienda) = 0 And _
              Len2(strProvinciaSedeAzienda) = 0 And _
              Len2(CapSedeAzienda) = 0 Then
                strDatiAziendaTestata = strIndicaIndirizzoAzienda & CittàAzienda & strProvinciaAzienda & strCapAzienda & vbNewLine & strTelefonoAzienda_1 & strTelefonoAzienda_2 & strFaxAzienda & vbNewLine & strPartitaIva & strCodiceFiscaleAzienda & strNumCCIAA & vbNewLine & strSitoWeb & strEmailAzienda & vbNewLine & strIndirizzoSede2Azienda & strCittàSede2Azienda & strProvinciaSede2Azienda & CapSede2Azienda & vbNewLine & strDenominazioneBanca & vbNewLine & strDatiBancari_AziendaIBAN & " " & strDatiBancari_AziendaBIC & vbNewLine & strCapitaleSociale
            Else
                strDatiAziendaTestata = strIndicaIndirizzoAzienda & CittàAzienda & strProvinciaAzienda & strCapAzienda & vbNewLine & strTelefonoAzienda_1 & strTelefonoAzienda_2 & strFaxAzienda & vbNewLine & strPartitaIva & strCodiceFiscaleAzienda & strNumCCIAA & vbNewLine & strSitoWeb & strEmailAzienda & vbNewLine & strIndirizzoSedeAzienda & strCittàSedeAzienda & strProvinciaSedeAzienda & CapSedeAzienda & vbNewLine & strIndirizzoSede2Azienda & strCittàSede2Azienda & strProvinciaSede2Azienda & CapSede2Azienda & vbNewLine & strDenominazioneBanca & vbNewLine & strDatiBancari_AziendaIBAN & " " & strDatiBancari_AziendaBIC & vbNewLine & strCapitaleSociale
            End If

        Next i

        ' When the option returns True the whole header becomes "", so the option hides the
        ' company block entirely rather than trimming fields.
        If _VisStatoCheckBox("opzVistIntestAziendaInDoc", "") = True Then
            strDatiAziendaTestata = ""
        End If

        Return strDatiAziendaTestata

    End Function
    ''' <summary>
    ''' Reads the document row for intIDDoc and returns the recipient block. It holds the name with
    ''' client code, the address, then postcode, city, province and country, then the tax codes,
    ''' followed by optional phone and agent lines. Fields here carry no trailing spaces; the
    ''' spacing is added in the final concatenation.
    ''' </summary>
    Public Function RecuperaDestinatario(intIDDoc As Integer) As String
        ' Collects the optional agent line, which is appended at the very end of the result. It is
        ' filled inside the row loop, so each row adds its own line.
        Dim sSB As New StringBuilder()

        Dim strDestinatario As String
        Dim strTitoloDestinatario As String = Nothing
        Dim strIndiDocDestinatario As String = Nothing
        Dim strCapDocDestinatario As String = Nothing
        Dim strCittaDocDestinatario As String = Nothing
        Dim strProvinciaDocDestinatario As String = Nothing
        Dim strPivADocDestinatario As String = Nothing
        Dim strCFDocDestinatario As String = Nothing
        Dim strNazioneDocDestinatario As String = Nothing

        Dim strAgenteZona As String = Nothing
        Dim intIDAgenteZona As Integer
        Dim intTipoDocAgente As Integer
        Dim intIDDestinataraioAgente As Integer
        Dim strTelClienteAge As String
        Dim strFaxClienteAge As String
        Dim strCodiceCliente As String
        Dim strNumTelCliente As String = Nothing

        Dim SelectStringDestinatario As String = "SELECT * FROM TabDocumenti WHERE IDDocumento = @IDDocumento ORDER BY IDDocumento"
        ' Same read pattern as the company header: the document id is a parameter and the
        ' connection is open only for the Fill.
        Dim conn As New SqlConnection(DB_connessione.strConnServer)
        Dim da As New SqlDataAdapter(SelectStringDestinatario, conn)
        da.SelectCommand.Parameters.AddWithValue("@IDDocumento", intIDDoc)
        Dim ds As New DataSet()
        conn.Open()
        da.Fill(ds, "TabDocumenti")
        conn.Close()
        Dim _righeDB As Integer
        ' With no matching row the loop does not run and every piece stays Nothing. The result is
        ' then only separators: two line breaks, the spaces between postcode, city, province and
        ' country, another break and three spaces.
        _righeDB = ds.Tables(0).Rows.Count - 1

        For i = 0 To _righeDB

            If ds.Tables(0).Rows(i)("Indirizzo") Is DBNull.Value Then
                strIndiDocDestinatario = Nothing
            Else : strIndiDocDestinatario = CStr(ds.Tables(0).Rows(i)("Indirizzo"))

            End If

            If ds.Tables(0).Rows(i)("Cap") Is DBNull.Value Then
                strCapDocDestinatario = Nothing
            Else : strCapDocDestinatario = CStr(ds.Tables(0).Rows(i)("Cap"))
            End If

            If ds.Tables(0).Rows(i)("Città") Is DBNull.Value Then
                strCittaDocDestinatario = Nothing
            Else : strCittaDocDestinatario = CStr(ds.Tables(0).Rows(i)("Città"))
            End If

            ' The province is trimmed and wrapped in brackets without a trailing space, so " RM"
            ' becomes "(RM)"; null or empty gives Nothing, so no "()" appears.
            If ds.Tables(0).Rows(i)("Provincia") Is DBNull.Value Then
                strProvinciaDocDestinatario = Nothing
            ElseIf ds.Tables(0).Rows(i)("Provincia") = "" Then
                strProvinciaDocDestinatario = Nothing
            Else : strProvinciaDocDestinatario = "(" & Trim(ds.Tables(0).Rows(i)("Provincia")) & ")"
            End If

            If ds.Tables(0).Rows(i)("CodiceFiscale") Is DBNull.Value Then
                strPivADocDestinatario = Nothing
            ElseIf ds.Tables(0).Rows(i)("CodiceFiscale") = "" Then
                strPivADocDestinatario = Nothing
            Else : strCFDocDestinatario = "C.F:  " & Trim(ds.Tables(0).Rows(i)("CodiceFiscale"))
            End If

            ' The VAT number gets the "P.Iva: " label and prints before the codice fiscale on the
            ' same line, three spaces apart.
            If ds.Tables(0).Rows(i)("Piva") Is DBNull.Value Then
                strPivADocDestinatario = Nothing
            ElseIf ds.Tables(0).Rows(i)("Piva") = "" Then
                strPivADocDestinatario = Nothing
            Else : strPivADocDestinatario = "P.Iva: " & Trim(ds.Tables(0).Rows(i)("Piva"))
            End If

            strNazioneDocDestinatario = If(ds.Tables(0).Rows(i)("Nazione") Is DBNull.Value, Nothing, CStr(ds.Tables(0).Rows(i)("Nazione")))

            'FUNZIONE PER RECUPERO AGENTE ASSOCIATO
            '*******************************************************************

            If _StampaCodiceAgenteInFattura() Then
                ' Reached only when _StampaCodiceAgenteInFattura returns True. A null or zero
                ' IDAgente means no agent. Otherwise the agent's Codice is read from ANAGRAFICA
                ' and, if Len2 reports it non-empty, added to sSB as a new "Cod. Agente:" line.
                If ds.Tables(0).Rows(i)("IDAgente") Is DBNull.Value Then
                    intIDAgenteZona = 0
                    strAgenteZona = Nothing
                ElseIf ds.Tables(0).Rows(i)("IDAgente") = 0 Then
                    intIDAgenteZona = 0
                    strAgenteZona = Nothing
                Else : intIDAgenteZona = ds.Tables(0).Rows(i)("IDAgente")
                    strAgenteZona = Trim(cl.sqlScalar_str("SELECT Codice FROM ANAGRAFICA WHERE IDAnagrafica ='" & intIDAgenteZona & "' "))
                    If Len2(strAgenteZona) > 0 Then
                        sSB.Append(vbNewLine & "Cod. Agente:" & strAgenteZona)
                    End If
                End If
            Else : strAgenteZona = Nothing
            End If
            'FUNZIONE PER RECUPERO AGENTE ASSOCIATO
            '*******************************************************************

            If ds.Tables(0).Rows(i)("RagSociale_Nominativo") Is DBNull.Value Then
                strTitoloDestinatario = Nothing
            Else : strTitoloDestinatario = CStr(ds.Tables(0).Rows(i)("RagSociale_Nominativo"))
            End If

            strCodiceCliente = Trim(cl.sqlScalar_str("SELECT Codice FROM ANAGRAFICA WHERE IDAnagrafica ='" & ds.Tables(0).Rows(i)("IDAnagrafica") & "' "))
            If Len2(strCodiceCliente) > 0 Then
                strTitoloDestinatario = strTitoloDestinatario & " - Cod. Cliente:" & strCodiceCliente
            End If

            ' TipoDocumento and IDAnagrafica come straight from the row. The recipient's phone and
            ' fax are then looked up in ANAGRAFICA through IDAnagrafica, one query each.
            intTipoDocAgente = ds.Tables(0).Rows(i)("TipoDocumento")
            intIDDestinataraioAgente = ds.Tables(0).Rows(i)("IDAnagrafica")

            strTelClienteAge = Trim(cl.sqlScalar_str("SELECT Telefono FROM ANAGRAFICA WHERE IDAnagrafica ='" & intIDDestinataraioAgente & "' "))
            strFaxClienteAge = Trim(cl.sqlScalar_str("SELECT Fax FROM ANAGRAFICA WHERE IDAnagrafica ='" & intIDDestinataraioAgente & "' "))

            ' Builds one line that starts with a line break. Phone "06 1234" with an empty fax
            ' gives vbNewLine & "Tel: 06 1234"; both present give "Tel: x Fax: y"; neither gives
            ' Nothing. The previous value sits between the break and the label, and on the first
            ' row it is Nothing.
            If Len2(strTelClienteAge) > 0 And Len2(strFaxClienteAge) > 0 Then
                strNumTelCliente = vbNewLine & strNumTelCliente & "Tel: " & strTelClienteAge & " " & "Fax: " & strFaxClienteAge
            ElseIf Len2(strTelClienteAge) > 0 And Len2(strFaxClienteAge) = 0 Then
                strNumTelCliente = vbNewLine & strNumTelCliente & "Tel: " & strTelClienteAge
            ElseIf Len2(strTelClienteAge) = 0 And Len2(strFaxClienteAge) > 0 Then
                strNumTelCliente = vbNewLine & strNumTelCliente & "Fax: " & strFaxClienteAge
            Else : strNumTelCliente = Nothing
            End If

            ' For document type 2 the phone line also depends on _StampaNumTelClienteInDoc, and a
            ' False result drops it. Other types keep the line whenever a phone or fax exists.
            If intTipoDocAgente = 2 Then
                If _StampaNumTelClienteInDoc(intTipoDocAgente) = False Then
                    strNumTelCliente = Nothing
                End If
            End If

        Next i

        '*******************************************************************
        'Rimuovi valori vuoti
        If strTitoloDestinatario = "False" Then
            ' A field whose text equals "False" is set to Nothing so it prints as empty; the same
            ' check runs for each recipient field below.
            strTitoloDestinatario = Nothing
        End If
        If strIndiDocDestinatario = "False" Then
            strIndiDocDestinatario = Nothing
        End If
        If strCapDocDestinatario = "False" Then
            strCapDocDestinatario = Nothing
        End If
        If strCittaDocDestinatario = "False" Then
            strCittaDocDestinatario = Nothing
        End If
        If strProvinciaDocDestinatario = "False" Then
            strProvinciaDocDestinatario = Nothing
        End If
        If strNazioneDocDestinatario = "False" Then
            strNazioneDocDestinatario = Nothing
        End If
        If strPivADocDestinatario = "False" Then
            strPivADocDestinatario = Nothing
        End If
        If strCFDocDestinatario = "False" Then
            strCFDocDestinatario = Nothing
        End If
        '*******************************************************************

        If strNumTelCliente <> Nothing Then
            ' A String compared with Nothing is compared with "", so this branch runs whenever a
            ' phone line was built. Example: address "Via Roma 1", postcode "00100", city "Roma",
            ' province "(RM)" and country "Italia" give the lines "Via Roma 1" and "00100   Roma
            ' (RM) Italia", then the tax line, the phone line and the agent line.
            strDestinatario = strTitoloDestinatario & vbNewLine & strIndiDocDestinatario & vbNewLine & strCapDocDestinatario & "   " & strCittaDocDestinatario & " " & strProvinciaDocDestinatario & " " & strNazioneDocDestinatario & vbNewLine & strPivADocDestinatario & "   " & strCFDocDestinatario & strNumTelCliente & sSB.ToString.Substring(0)
        Else : strDestinatario = strTitoloDestinatario & vbNewLine & strIndiDocDestinatario & vbNewLine & strCapDocDestinatario & "   " & strCittaDocDestinatario & " " & strProvinciaDocDestinatario & " " & strNazioneDocDestinatario & vbNewLine & strPivADocDestinatario & "   " & strCFDocDestinatario & sSB.ToString.Substring(0)
        End If

        Return strDestinatario

    End Function

    ''' <summary>
    ''' Reads the same document row as RecuperaDestinatario but builds the delivery block from the
    ''' _D2 columns: name, address, then postcode, city, province and country on one line. The block
    ''' is blanked when _StampaDestinazione("TuttiDoc") returns False.
    ''' </summary>
    Public Function RecuperaDestinazione(intIDDoc As Integer) As String

        Dim strDestinazione As String
        Dim strDenomDocDestinazione As String = Nothing
        Dim strIndiDocDestinazione As String = Nothing
        Dim strCapDocDestinazione As String = Nothing
        Dim strCittaDocDestinazione As String = Nothing
        Dim strProvinciaDocDestinazione As String = Nothing
        Dim strNazioneDocDestinazione As String = Nothing

        Dim SelectStringDestinatario As String = "SELECT * FROM TabDocumenti WHERE IDDocumento = @IDDocumento ORDER BY IDDocumento"
        Dim conn As New SqlConnection(DB_connessione.strConnServer)
        Dim da As New SqlDataAdapter(SelectStringDestinatario, conn)
        da.SelectCommand.Parameters.AddWithValue("@IDDocumento", intIDDoc)
        Dim ds As New DataSet()
        conn.Open()
        da.Fill(ds, "TabDocumenti")
        conn.Close()
        Dim _righeDB As Integer
        ' As in the other readers, the last row decides the values. With no row the pieces stay
        ' Nothing, leaving only line breaks and spaces.
        _righeDB = ds.Tables(0).Rows.Count - 1

        For i = 0 To _righeDB

            If ds.Tables(0).Rows(i)("Denominazione_D2") Is DBNull.Value Then
                strDenomDocDestinazione = Nothing
            Else
                strDenomDocDestinazione = CStr(ds.Tables(0).Rows(i)("Denominazione_D2"))
            End If

            If ds.Tables(0).Rows(i)("Indirizzo_D2") Is DBNull.Value Then
                strIndiDocDestinazione = Nothing
            Else
                strIndiDocDestinazione = CStr(ds.Tables(0).Rows(i)("Indirizzo_D2"))
            End If

            If ds.Tables(0).Rows(i)("Cap_D2") Is DBNull.Value Then
                strCapDocDestinazione = Nothing
            Else
                strCapDocDestinazione = CStr(ds.Tables(0).Rows(i)("Cap_D2"))
            End If

            If ds.Tables(0).Rows(i)("Città_D2") Is DBNull.Value Then
                strCittaDocDestinazione = Nothing
            Else
                strCittaDocDestinazione = CStr(ds.Tables(0).Rows(i)("Città_D2"))
            End If

            ' Same bracket rule as the recipient province: "MI" becomes "(MI)", and an empty value
            ' gives Nothing so no "()" is printed.
            If ds.Tables(0).Rows(i)("Provincia_D2") Is DBNull.Value Then
                strProvinciaDocDestinazione = Nothing
            ElseIf ds.Tables(0).Rows(i)("Provincia_D2") = "" Then
                strProvinciaDocDestinazione = Nothing
            Else : strProvinciaDocDestinazione = "(" & Trim(ds.Tables(0).Rows(i)("Provincia_D2")) & ")"
            End If

            strNazioneDocDestinazione = If(ds.Tables(0).Rows(i)("Nazione_D2") Is DBNull.Value, Nothing, CStr(ds.Tables(0).Rows(i)("Nazione_D2")))

        Next i

        '*******************************************************************
        'Rimuovi valori vuoti
        If strDenomDocDestinazione = "False" Then
            ' As in RecuperaDestinatario, a value equal to "False" is set to Nothing and prints as
            ' empty.
            strDenomDocDestinazione = Nothing
        End If
        If strProvinciaDocDestinazione = "False" Then
            strProvinciaDocDestinazione = Nothing
        End If
        If strCapDocDestinazione = "False" Then
            strCapDocDestinazione = Nothing
        End If
        If strCittaDocDestinazione = "False" Then
            strCittaDocDestinazione = Nothing
        End If
        If strNazioneDocDestinazione = "False" Then
            strNazioneDocDestinazione = Nothing
        End If
        '*******************************************************************

        strDestinazione = strDenomDocDestinazione & vbNewLine & strIndiDocDestinazione & vbNewLine & strCapDocDestinazione & "   " & strCittaDocDestinazione & " " & strProvinciaDocDestinazione & " " & strNazioneDocDestinazione

        ' The option is read after the text is built, so the query always runs. A False result
        ' returns "" rather than Nothing.
        If _StampaDestinazione("TuttiDoc") = False Then
            strDestinazione = ""
        End If

        Return strDestinazione

    End Function

End Module
