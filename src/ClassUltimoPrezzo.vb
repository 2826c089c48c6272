Public Class ClassUltimoPrezzo

    ''' <summary>
    ''' Selects the pricing branch in both public methods. Values 4, 10, 11, 14 and 15 go to the
    ''' purchase branch and 21 goes to the repair branch. Any other value is priced as a sale to
    ''' _intIDCliente.
    ''' </summary>
    Private _intTipoDocumento As Integer
    Public Property IntTipoDocumento() As Integer
        Get
            Return _intTipoDocumento
        End Get
        Set(ByVal value As Integer)
            _intTipoDocumento = value
        End Set
    End Property

    ''' <summary>
    ''' Supplier ID. It is used only by the purchase branches, to narrow the last-invoice search to
    ''' this supplier and to read Sconto1..3 from its ANAGRAFICA row.
    ''' </summary>
    Private _intIDFornitore As Integer
    Public Property IntIDFornitore() As Integer
        Get
            Return _intIDFornitore
        End Get
        Set(ByVal value As Integer)
            _intIDFornitore = value
        End Set
    End Property

    ''' <summary>
    ''' Customer ID. The repair and sales branches use it for the ANAGRAFICA discounts, the
    ''' ARTICOLI_CLIENTE association and the search for the last sale row.
    ''' </summary>
    Private _intIDCliente As Integer
    Public Property IntIDCliente() As Integer
        Get
            Return _intIDCliente
        End Get
        Set(ByVal value As Integer)
            _intIDCliente = value
        End Set
    End Property

    ''' <summary>
    ''' Item ID that every query in the class filters on. Set it, and the other inputs, before
    ''' calling either public method.
    ''' </summary>
    Private _intIDArticolo As Integer
    Public Property IntIDArticolo() As Integer
        Get
            Return _intIDArticolo
        End Get
        Set(ByVal value As Integer)
            _intIDArticolo = value
        End Set
    End Property

    ''' <summary>
    ''' When True, most branches keep the VAT code already held in _intIDCIva instead of replacing
    ''' it. The purchase paths that read the newest loaded row through MAX(IDRiga) set the VAT code
    ''' without checking this flag.
    ''' </summary>
    Private _bitIVAPredefinita As Boolean
    Public Property BitIVAPredefinita() As Boolean
        Get
            Return _bitIVAPredefinita
        End Get
        Set(ByVal value As Boolean)
            _bitIVAPredefinita = value
        End Set
    End Property

    ''' <summary>
    ''' VAT code is both an input and an output. The caller may preset it, and whatever it holds
    ''' when CalcoloIVA runs decides the price with VAT computed on that path.
    ''' </summary>
    Private _intIDCIva As Integer
    Public Property IntIDCIva() As Integer
        Get
            Return _intIDCIva
        End Get
        Set(ByVal value As Integer)
            _intIDCIva = value
        End Set
    End Property

    ''' <summary>
    ''' Price list ID. It is passed as text to SQL_TabListiniPrezzi in the repair branch and in
    ''' every sales fallback that prices from the list.
    ''' </summary>
    Private _intIDListino As Integer
    Public Property IntIDListino() As Integer
        Get
            Return _intIDListino
        End Get
        Set(ByVal value As Integer)
            _intIDListino = value
        End Set
    End Property

    ''' <summary>
    ''' Unit price output. ValorizzaPrezzi does not reset it at the start, so a path that finds no
    ''' source leaves the value from a previous call or from the property setter.
    ''' </summary>
    Private _valprzUnit As Decimal
    Public Property ValprzUnit() As Decimal
        Get
            Return _valprzUnit
        End Get
        Set(ByVal value As Decimal)
            _valprzUnit = value
        End Set
    End Property

    ''' <summary>
    ''' Price with VAT. On invoice and last-sale paths it is recomputed through CalcoloIVA. On
    ''' reader and price-list paths it is copied as stored, so it can differ from what CalcoloIVA
    ''' would give for the same unit price and code.
    ''' </summary>
    Private _valprzUnitIvato As Decimal
    Public Property ValprzUnitIvato() As Decimal
        Get
            Return _valprzUnitIvato
        End Get
        Set(ByVal value As Decimal)
            _valprzUnitIvato = value
        End Set
    End Property

    ''' <summary>
    ''' First of three discounts. Every branch that sets discounts sets all three from the same
    ''' source, so Valsconto1..3 always come from one record.
    ''' </summary>
    Private _valsconto1 As Decimal
    Public Property Valsconto1() As Decimal
        Get
            Return _valsconto1
        End Get
        Set(ByVal value As Decimal)
            _valsconto1 = value
        End Set
    End Property

    Private _valsconto2 As Decimal
    Public Property Valsconto2() As Decimal
        Get
            Return _valsconto2
        End Get
        Set(ByVal value As Decimal)
            _valsconto2 = value
        End Set
    End Property

    Private _valsconto3 As Decimal
    Public Property Valsconto3() As Decimal
        Get
            Return _valsconto3
        End Get
        Set(ByVal value As Decimal)
            _valsconto3 = value
        End Set
    End Property

    ''' <summary>
    ''' Description for the line. It is set only in the sales branch of ValorizzaPrezzi, and only
    ''' when an ARTICOLI_CLIENTE row links this customer and item; otherwise it keeps its previous
    ''' value.
    ''' </summary>
    Private _strDescrizione As String
    Public Property StrDescrizione() As String
        Get
            Return _strDescrizione
        End Get
        Set(ByVal value As String)
            _strDescrizione = value
        End Set
    End Property

    ''' <summary>
    ''' Fills the price, price with VAT, VAT code and discounts from the source chosen by document
    ''' type and option; the caller reads the results back through the properties. The purchase
    ''' fallbacks read PrezzoFornitore and PrezzoFornitoreIvato from the reader, and two of them
    ''' also read Sc1Forn..Sc3Forn, so the reader must already be positioned on a row that has those
    ''' columns. A DBNull in any of them becomes 0.
    ''' </summary>
    Public Sub ValorizzaPrezzi(ByVal reader As SqlClient.SqlDataReader)
        ' Shared by every price-list path in this method. Each path assigns it just before reading
        ' Tables(0).
        Dim dataset_listini As DataSet
        Select Case _intTipoDocumento
            'DOCUMENTI DI ACQUISTO
            Case 4, 10, 11, 14, 15 'ORDINE / BOLLA / FATTURA / PREVENTIVO
                ' Purchase documents branch on the configured string for key
                ' PrezzoArticoloInDocAcquisto. A value that matches none of the three cases leaves
                ' every output unchanged.
                Select Case _VisStatoCampoTesto("PrezzoArticoloInDocAcquisto", "")
                    Case "opzPrezziEScontiAcqDaAnagrafica"
                        'ANAGRAFICA
                        Dim IntIDRigaUltimoArtFatturatoDaUteriormenteAlFornitore As Integer = cl._sqlScalar_int(("SELECT MAX(IDRiga) AS Riga FROM TabDocumenti_Dettaglio AS TabDocumenti_Dettaglio_1 WHERE (IDarticolo = '" & _intIDArticolo) + "') AND (Carica = 'True')", Nothing)
                        ' An Integer compared with Nothing is compared with 0, so a row ID of 0
                        ' counts as no purchase history and the reader fallback runs instead.
                        If IntIDRigaUltimoArtFatturatoDaUteriormenteAlFornitore <> Nothing Then
                            'PRENDO IL PREZZO DI ACQUISTO E L'IVA DALL'ULTIMA FATTURA INSERITA NON DALL'ANAGRAFICA DI MAGAZZINO 
                            _valprzUnit = SQL_UltimoPrezzo_FatturaFornitoreGenerica(_intIDArticolo, IntIDRigaUltimoArtFatturatoDaUteriormenteAlFornitore)
                            _intIDCIva = Convert.ToInt32(SQL_UltimaAliquota_FatturaFornitoreGenerica(_intIDArticolo, IntIDRigaUltimoArtFatturatoDaUteriormenteAlFornitore))
                            ' Computed after the VAT code is replaced, so the price with VAT uses
                            ' the code of that same invoice row rather than any preset code.
                            _valprzUnitIvato = CalcoloIVA(_valprzUnit, _intIDCIva)
                        Else
                            ' Without purchase history the supplier prices come from the caller's
                            ' reader, and a DBNull becomes 0. The VAT code comes from ARTICOLI
                            ' only when the flag allows it.
                            If reader("PrezzoFornitore") Is System.DBNull.Value Then
                                _valprzUnit = 0
                            Else
                                _valprzUnit = CDec(reader("PrezzoFornitore"))
                            End If
                            If reader("PrezzoFornitoreIvato") Is System.DBNull.Value Then
                                _valprzUnitIvato = 0
                            Else
                                _valprzUnitIvato = CDec(reader("PrezzoFornitoreIvato"))
                            End If
                            '_intIDCIva che è già valorizzata sopra
                            If _bitIVAPredefinita = False Then _intIDCIva = cl._sqlScalar_int("SELECT IDCodiceIva FROM ARTICOLI WHERE IDArticolo = '" & _intIDArticolo & "' ", Nothing)
                        End If

                        ' In this option the discounts always come from the supplier's ANAGRAFICA
                        ' record, whether or not purchase history was found above.
                        _valsconto1 = CDec(cl._sqlScalar_int("SELECT Sconto1 FROM ANAGRAFICA WHERE IDAnagrafica = '" & _intIDFornitore & "'", Nothing))
                        _valsconto2 = CDec(cl._sqlScalar_int("SELECT Sconto2 FROM ANAGRAFICA WHERE IDAnagrafica = '" & _intIDFornitore & "'", Nothing))
                        _valsconto3 = CDec(cl._sqlScalar_int("SELECT Sconto3 FROM ANAGRAFICA WHERE IDAnagrafica = '" & _intIDFornitore & "'", Nothing))
                    ' Reads from the last invoice of this supplier only. The MAX(IDRiga) value is
                    ' used only for the zero test; the price, VAT code and discounts are then
                    ' located by invoice date and number.
                    Case "opzPrezziEScontiAcqDaFattura"
                        If cl._sqlScalar_int(("SELECT MAX(IDRiga) AS Riga FROM TabDocumenti_Dettaglio AS TabDocumenti_Dettaglio_1 WHERE (IDarticolo = '" & _intIDArticolo) + "') AND (Carica = 'True') AND IDAnagrafica = '" & _intIDFornitore & "'", Nothing) <> Nothing Then
                            'PRENDO IL PREZZO DI ACQUISTO E L'IVA DALL'ULTIMA FATTURA INSERITA NON DALL'ANAGRAFICA DI MAGAZZINO 
                            Dim UltimaDataFatt As Date = SQL_UltimaDataFattArticoloAcquistato(_intIDFornitore, _intIDArticolo)
                            ' The trimmed number and the date together identify the supplier
                            ' invoice. All four helpers below must get the same pair so that
                            ' price, VAT code and discounts describe the same invoice.
                            Dim strUltimoNumFatt As String = Trim(SQL_UltimoNumFattArticoloFOrnitore(_intIDFornitore, _intIDArticolo, UltimaDataFatt))
                            _valprzUnit = SQL_UltimoPrezzoUnitario_FatturaFornitore(_intIDFornitore, _intIDArticolo, UltimaDataFatt, strUltimoNumFatt)
                            ' Unlike the other two purchase options, this path respects the flag,
                            ' so a preset VAT code survives and CalcoloIVA below uses it.
                            If _bitIVAPredefinita = False Then _intIDCIva = SQL_UltimaAliquota_FatturaFornitore(_intIDFornitore, _intIDArticolo, UltimaDataFatt, strUltimoNumFatt)

                            _valprzUnitIvato = CalcoloIVA(_valprzUnit, _intIDCIva)
                            ' The index string is concatenated into the column name, so "1" reads
                            ' Sconto1. Only "1", "2" and "3" are passed.
                            _valsconto1 = SQL_UltimoScontoGeneric_FatturaFornitore(_intIDFornitore, _intIDArticolo, UltimaDataFatt, strUltimoNumFatt, "1")
                            _valsconto2 = SQL_UltimoScontoGeneric_FatturaFornitore(_intIDFornitore, _intIDArticolo, UltimaDataFatt, strUltimoNumFatt, "2")
                            _valsconto3 = SQL_UltimoScontoGeneric_FatturaFornitore(_intIDFornitore, _intIDArticolo, UltimaDataFatt, strUltimoNumFatt, "3")
                        Else
                            ' No invoice from this supplier. Prices and all three discounts come
                            ' from the reader columns, each DBNull becoming 0, and the VAT code
                            ' from ARTICOLI unless the flag is set.
                            If reader("PrezzoFornitore") Is System.DBNull.Value Then
                                _valprzUnit = 0
                            Else
                                _valprzUnit = CDec(reader("PrezzoFornitore"))
                            End If
                            If reader("PrezzoFornitoreIvato") Is System.DBNull.Value Then
                                _valprzUnitIvato = 0
                            Else
                                _valprzUnitIvato = CDec(reader("PrezzoFornitoreIvato"))
                            End If
                            If reader("Sc1Forn") Is System.DBNull.Value Then
                                _valsconto1 = 0
                            Else
                                _valsconto1 = CDec(reader("Sc1Forn"))
                            End If
                            If reader("Sc2Forn") Is System.DBNull.Value Then
                                _valsconto2 = 0
                            Else
                                _valsconto2 = CDec(reader("Sc2Forn"))
                            End If
                            If reader("Sc3Forn") Is System.DBNull.Value Then
                                _valsconto3 = 0
                            Else
                                _valsconto3 = CDec(reader("Sc3Forn"))
                            End If
                            If _bitIVAPredefinita = False Then _intIDCIva = cl._sqlScalar_int("SELECT IDCodiceIva FROM ARTICOLI WHERE IDArticolo = '" & _intIDArticolo & "' ", Nothing)
                        End If
                    ' Same newest-loaded-row lookup as the first purchase option, but the
                    ' discounts are also taken from that row, not from the supplier record.
                    Case "opzPrezziEScontiAcqDaMovimenti"
                        Dim IntIDRigaUltimoArtFatturatoDaUteriormenteAlFornitore As Integer = cl._sqlScalar_int(("SELECT MAX(IDRiga) AS Riga FROM TabDocumenti_Dettaglio AS TabDocumenti_Dettaglio_1 WHERE (IDarticolo = '" & _intIDArticolo) + "') AND (Carica = 'True')", Nothing)
                        If IntIDRigaUltimoArtFatturatoDaUteriormenteAlFornitore <> Nothing Then
                            'PRENDO IL PREZZO DI ACQUISTO E L'IVA DALL'ULTIMA FATTURA INSERITA NON DALL'ANAGRAFICA DI MAGAZZINO 
                            _valprzUnit = SQL_UltimoPrezzo_FatturaFornitoreGenerica(_intIDArticolo, IntIDRigaUltimoArtFatturatoDaUteriormenteAlFornitore)
                            _intIDCIva = Convert.ToInt32(SQL_UltimaAliquota_FatturaFornitoreGenerica(_intIDArticolo, IntIDRigaUltimoArtFatturatoDaUteriormenteAlFornitore))
                            _valprzUnitIvato = CalcoloIVA(_valprzUnit, _intIDCIva)
                            ' Discounts are read from the same row ID as the price and VAT code,
                            ' with Carica = 'True' repeated as a filter.
                            _valsconto1 = SQL_UltimoScontoGeneric_FatturaFornitoreGenerica(_intIDArticolo, "1", IntIDRigaUltimoArtFatturatoDaUteriormenteAlFornitore)
                            _valsconto2 = SQL_UltimoScontoGeneric_FatturaFornitoreGenerica(_intIDArticolo, "2", IntIDRigaUltimoArtFatturatoDaUteriormenteAlFornitore)
                            _valsconto3 = SQL_UltimoScontoGeneric_FatturaFornitoreGenerica(_intIDArticolo, "3", IntIDRigaUltimoArtFatturatoDaUteriormenteAlFornitore)
                        Else
                            ' No loaded row for the item. This fallback is identical to the
                            ' supplier-invoice option's fallback: reader prices and discounts,
                            ' with the VAT code from ARTICOLI.
                            If reader("PrezzoFornitore") Is System.DBNull.Value Then
                                _valprzUnit = 0
                            Else
                                _valprzUnit = CDec(reader("PrezzoFornitore"))
                            End If
                            If reader("PrezzoFornitoreIvato") Is System.DBNull.Value Then
                                _valprzUnitIvato = 0
                            Else
                                _valprzUnitIvato = CDec(reader("PrezzoFornitoreIvato"))
                            End If
                            If reader("Sc1Forn") Is System.DBNull.Value Then
                                _valsconto1 = 0
                            Else
                                _valsconto1 = CDec(reader("Sc1Forn"))
                            End If
                            If reader("Sc2Forn") Is System.DBNull.Value Then
                                _valsconto2 = 0
                            Else
                                _valsconto2 = CDec(reader("Sc2Forn"))
                            End If
                            If reader("Sc3Forn") Is System.DBNull.Value Then
                                _valsconto3 = 0
                            Else
                                _valsconto3 = CDec(reader("Sc3Forn"))
                            End If
                            If _bitIVAPredefinita = False Then _intIDCIva = cl._sqlScalar_int("SELECT IDCodiceIva FROM ARTICOLI WHERE IDArticolo = '" & _intIDArticolo & "' ", Nothing)
                        End If
                End Select
            ' Repair documents always use the customer's ANAGRAFICA discounts and the price list.
            ' No pricing option is consulted and the description is not touched.
            Case 21 'RIPARAZIONE
                'CANALE 1)
                'PREZZIO GLI SCONTI PRESI DALL'ANAGRAFICA CLIENTE
                _valsconto1 = CDec(cl._sqlScalar_int("SELECT Sconto1 FROM ANAGRAFICA WHERE IDAnagrafica = '" & _intIDCliente & "'", Nothing))
                _valsconto2 = CDec(cl._sqlScalar_int("SELECT Sconto2 FROM ANAGRAFICA WHERE IDAnagrafica = '" & _intIDCliente & "'", Nothing))
                _valsconto3 = CDec(cl._sqlScalar_int("SELECT Sconto3 FROM ANAGRAFICA WHERE IDAnagrafica = '" & _intIDCliente & "'", Nothing))

                'CANALE 2)
                dataset_listini = SQL_TabListiniPrezzi(_intIDArticolo.ToString, _intIDListino.ToString)
                ' NoV is the row count minus 1. An empty table runs the loop zero times and leaves
                ' price, price with VAT and VAT code as they were. With several rows each one
                ' overwrites the previous, so rows priced 10.00 then 12.00 leave 12.00.
                Dim NoV As Integer = dataset_listini.Tables(0).Rows.Count - 1
                For cont = 0 To NoV
                    _valprzUnit = CDec(dataset_listini.Tables(0).Rows(cont).Item("Prezzo"))
                    If _bitIVAPredefinita = False Then _intIDCIva = CType(dataset_listini.Tables(0).Rows(cont).Item("IDCodiceIva"), Integer)
                    ' Copied from the list instead of going through CalcoloIVA, so it pairs with
                    ' the list's own VAT code even when the flag kept a preset one.
                    _valprzUnitIvato = CDec(dataset_listini.Tables(0).Rows(cont).Item("PrezzoIvato"))
                Next
            Case Else
                ' The association is looked up once, before the option switch, because both
                ' opzUltimoPrezzoCliente and opzPrzEScAssociati fall back on it, and the
                ' description depends on it.
                Dim intIDClienteAss As Integer = cl._sqlScalar_int("SELECT ID FROM ARTICOLI_CLIENTE WHERE IDAnagrafica = '" & _intIDCliente & "' AND IDArticolo = '" & _intIDArticolo & "'", Nothing)
                ' An ID of 0 counts as no association, so the description is left unchanged.
                If intIDClienteAss <> Nothing Then
                    _strDescrizione = cl.sqlScalar_str("SELECT Descrizione FROM ARTICOLI_CLIENTE WHERE IDAnagrafica = '" & _intIDCliente & "' AND IDArticolo = '" & _intIDArticolo & "'")
                End If

                ' Sales documents branch on the string for key PrezzoArticoloInDoc. A value
                ' matching no case leaves every output except the description unchanged.
                Select Case _VisStatoCampoTesto("PrezzoArticoloInDoc", "")
                    Case "opzUltimoPrezzoCliente"
                        ' Order of precedence here: last sale to this customer, then the
                        ' customer-item association, then the price list with the customer's own
                        ' discounts.
                        Dim IntIDRigaUltimoPrezzoAlCliente As Integer = SQL_IDRiga_UltimoPrezzoAlCliente(_intIDCliente, _intIDArticolo)
                        If IntIDRigaUltimoPrezzoAlCliente <> Nothing Then
                            'PRENDO IL PREZZO DI VENDITA E L'IVA DALL'ULTIMO DOCUMENTO EMESSO PER IL CLIENTE
                            _valsconto1 = SQL_UltimoScontoGeneric_FatturaCliente(IntIDRigaUltimoPrezzoAlCliente, "1")
                            _valsconto2 = SQL_UltimoScontoGeneric_FatturaCliente(IntIDRigaUltimoPrezzoAlCliente, "2")
                            _valsconto3 = SQL_UltimoScontoGeneric_FatturaCliente(IntIDRigaUltimoPrezzoAlCliente, "3")
                            _valprzUnit = SQL_UltimoPrezzo_FatturaCliente(IntIDRigaUltimoPrezzoAlCliente)
                            If _bitIVAPredefinita = False Then _intIDCIva = CType(SQL_UltimaAliquota_FatturaCliente(IntIDRigaUltimoPrezzoAlCliente), Integer)
                            _valprzUnitIvato = CalcoloIVA(_valprzUnit, _intIDCIva)
                        Else
                            ' No usable previous sale, so the association row supplies price, VAT
                            ' code and the Sconto1ASS..Sconto3ASS discounts.
                            If intIDClienteAss <> Nothing Then
                                _valprzUnit = cl._sqlScalar_dbl("SELECT Prezzo FROM ARTICOLI_CLIENTE WHERE IDAnagrafica = '" & _intIDCliente & "' AND IDArticolo = '" & _intIDArticolo & "'")
                                If _bitIVAPredefinita = False Then _intIDCIva = cl._sqlScalar_dbl("SELECT IDCodiceIVA FROM ARTICOLI_CLIENTE WHERE IDAnagrafica = '" & _intIDCliente & "' AND IDArticolo = '" & _intIDArticolo & "'")
                                _valprzUnitIvato = CalcoloIVA(_valprzUnit, _intIDCIva)
                                _valsconto1 = cl._sqlScalar_int("SELECT Sconto1ASS FROM ARTICOLI_CLIENTE WHERE IDAnagrafica = '" & _intIDCliente & "' AND IDArticolo = '" & _intIDArticolo & "'", Nothing)
                                _valsconto2 = cl._sqlScalar_int("SELECT Sconto2ASS FROM ARTICOLI_CLIENTE WHERE IDAnagrafica = '" & _intIDCliente & "' AND IDArticolo = '" & _intIDArticolo & "'", Nothing)
                                _valsconto3 = cl._sqlScalar_int("SELECT Sconto3ASS FROM ARTICOLI_CLIENTE WHERE IDAnagrafica = '" & _intIDCliente & "' AND IDArticolo = '" & _intIDArticolo & "'", Nothing)
                            Else
                                ' Neither a previous sale nor an association exists. The
                                ' customer's ANAGRAFICA discounts are combined with the price-list
                                ' price, and the last list row wins as in the repair branch.
                                _valsconto1 = CDec(cl._sqlScalar_int("SELECT Sconto1 FROM ANAGRAFICA WHERE IDAnagrafica = '" & _intIDCliente & "'", Nothing))
                                _valsconto2 = CDec(cl._sqlScalar_int("SELECT Sconto2 FROM ANAGRAFICA WHERE IDAnagrafica = '" & _intIDCliente & "'", Nothing))
                                _valsconto3 = CDec(cl._sqlScalar_int("SELECT Sconto3 FROM ANAGRAFICA WHERE IDAnagrafica = '" & _intIDCliente & "'", Nothing))
                                dataset_listini = SQL_TabListiniPrezzi(_intIDArticolo.ToString, _intIDListino.ToString)
                                Dim NoV As Integer = dataset_listini.Tables(0).Rows.Count - 1
                                For cont = 0 To NoV
                                    _valprzUnit = CDec(dataset_listini.Tables(0).Rows(cont).Item("Prezzo"))
                                    If _bitIVAPredefinita = False Then _intIDCIva = CType(dataset_listini.Tables(0).Rows(cont).Item("IDCodiceIva"), Integer)
                                    _valprzUnitIvato = CDec(dataset_listini.Tables(0).Rows(cont).Item("PrezzoIvato"))
                                Next
                            End If
                        End If
                    ' List price plus the customer's ANAGRAFICA discounts. Sales history and
                    ' association are ignored, though the association may still have set the
                    ' description.
                    Case "opzPrzListinoEScNominativo"
                        _valsconto1 = CDec(cl._sqlScalar_int("SELECT Sconto1 FROM ANAGRAFICA WHERE IDAnagrafica = '" & _intIDCliente & "'", Nothing))
                        _valsconto2 = CDec(cl._sqlScalar_int("SELECT Sconto2 FROM ANAGRAFICA WHERE IDAnagrafica = '" & _intIDCliente & "'", Nothing))
                        _valsconto3 = CDec(cl._sqlScalar_int("SELECT Sconto3 FROM ANAGRAFICA WHERE IDAnagrafica = '" & _intIDCliente & "'", Nothing))
                        dataset_listini = SQL_TabListiniPrezzi(_intIDArticolo.ToString, _intIDListino.ToString)
                        Dim NoV As Integer = dataset_listini.Tables(0).Rows.Count - 1
                        For cont = 0 To NoV
                            _valprzUnit = CDec(dataset_listini.Tables(0).Rows(cont).Item("Prezzo"))
                            If _bitIVAPredefinita = False Then _intIDCIva = CType(dataset_listini.Tables(0).Rows(cont).Item("IDCodiceIva"), Integer)
                            _valprzUnitIvato = CDec(dataset_listini.Tables(0).Rows(cont).Item("PrezzoIvato"))
                        Next
                    ' Here the association takes precedence over the last sale; the last sale is
                    ' used only when no association exists.
                    Case "opzPrzEScAssociati"
                        Dim IntIDRigaUltimoPrezzoAlCliente As Integer = SQL_IDRiga_UltimoPrezzoAlCliente(_intIDCliente, _intIDArticolo)

                        'Controllo che non sia della nuova versione del modulo acquisto che genera una riga per ogni prezzo 'invece che 'x' 'PER INTANTO MESSO UNA LIMITAZIONE POTREBBE CAUSARE PROBLEMI'
                        Dim strCodAttivaz As String = _LeggiCodAttivazLicenza()
                        ' When the licence activation code equals any of these four values, the
                        ' last-sale row ID is cleared to Nothing (0). Without an association,
                        ' pricing then goes straight to the list: for a matching code and no
                        ' association, even an existing sale with price 15.00 is ignored.
                        Dim ValoriCodAttivazUltimaVersDocDettAcquisto As New ArrayList
                        ValoriCodAttivazUltimaVersDocDettAcquisto.Add("ACTIVATION_CODE_1")
                        ValoriCodAttivazUltimaVersDocDettAcquisto.Add("ACTIVATION_CODE_2")
                        ValoriCodAttivazUltimaVersDocDettAcquisto.Add("ACTIVATION_CODE_3")
                        ValoriCodAttivazUltimaVersDocDettAcquisto.Add("ACTIVATION_CODE_4")
                        ' Items are compared as Object with the String code. No match leaves the
                        ' row ID as found.
                        For Each ValCodAttivaz In ValoriCodAttivazUltimaVersDocDettAcquisto
                            If ValCodAttivaz = strCodAttivaz Then
                                IntIDRigaUltimoPrezzoAlCliente = Nothing
                            End If
                        Next
                        ' The association row supplies price, VAT code and ASS discounts, exactly
                        ' as in the opzUltimoPrezzoCliente fallback.
                        If intIDClienteAss <> Nothing Then
                            _valprzUnit = cl._sqlScalar_dbl("SELECT Prezzo FROM ARTICOLI_CLIENTE WHERE IDAnagrafica = '" & _intIDCliente & "' AND IDArticolo = '" & _intIDArticolo & "'")
                            If _bitIVAPredefinita = False Then _intIDCIva = cl._sqlScalar_dbl("SELECT IDCodiceIVA FROM ARTICOLI_CLIENTE WHERE IDAnagrafica = '" & _intIDCliente & "' AND IDArticolo = '" & _intIDArticolo & "'")
                            _valprzUnitIvato = CalcoloIVA(_valprzUnit, _intIDCIva)
                            _valsconto1 = cl._sqlScalar_int("SELECT Sconto1ASS FROM ARTICOLI_CLIENTE WHERE IDAnagrafica = '" & _intIDCliente & "' AND IDArticolo = '" & _intIDArticolo & "'", Nothing)
                            _valsconto2 = cl._sqlScalar_int("SELECT Sconto2ASS FROM ARTICOLI_CLIENTE WHERE IDAnagrafica = '" & _intIDCliente & "' AND IDArticolo = '" & _intIDArticolo & "'", Nothing)
                            _valsconto3 = cl._sqlScalar_int("SELECT Sconto3ASS FROM ARTICOLI_CLIENTE WHERE IDAnagrafica = '" & _intIDCliente & "' AND IDArticolo = '" & _intIDArticolo & "'", Nothing)
                        Else
                            ' No association, so the previous sale, if any survived the licence
                            ' check, supplies discounts, price and VAT code.
                            If IntIDRigaUltimoPrezzoAlCliente <> Nothing Then
                                _valsconto1 = SQL_UltimoScontoGeneric_FatturaCliente(IntIDRigaUltimoPrezzoAlCliente, "1")
                                _valsconto2 = SQL_UltimoScontoGeneric_FatturaCliente(IntIDRigaUltimoPrezzoAlCliente, "2")
                                _valsconto3 = SQL_UltimoScontoGeneric_FatturaCliente(IntIDRigaUltimoPrezzoAlCliente, "3")
                                _valprzUnit = SQL_UltimoPrezzo_FatturaCliente(IntIDRigaUltimoPrezzoAlCliente)
                                If _bitIVAPredefinita = False Then _intIDCIva = CType(SQL_UltimaAliquota_FatturaCliente(IntIDRigaUltimoPrezzoAlCliente), Integer)
                                _valprzUnitIvato = CalcoloIVA(_valprzUnit, _intIDCIva)
                            Else
                                ' Final fallback: customer ANAGRAFICA discounts and the price-list
                                ' price, using the same last-row-wins loop.
                                _valsconto1 = CDec(cl._sqlScalar_int("SELECT Sconto1 FROM ANAGRAFICA WHERE IDAnagrafica = '" & _intIDCliente & "'", Nothing))
                                _valsconto2 = CDec(cl._sqlScalar_int("SELECT Sconto2 FROM ANAGRAFICA WHERE IDAnagrafica = '" & _intIDCliente & "'", Nothing))
                                _valsconto3 = CDec(cl._sqlScalar_int("SELECT Sconto3 FROM ANAGRAFICA WHERE IDAnagrafica = '" & _intIDCliente & "'", Nothing))
                                dataset_listini = SQL_TabListiniPrezzi(_intIDArticolo.ToString, _intIDListino.ToString)
                                Dim NoV As Integer = dataset_listini.Tables(0).Rows.Count - 1
                                For cont = 0 To NoV
                                    _valprzUnit = CDec(dataset_listini.Tables(0).Rows(cont).Item("Prezzo"))
                                    If _bitIVAPredefinita = False Then _intIDCIva = CType(dataset_listini.Tables(0).Rows(cont).Item("IDCodiceIva"), Integer)
                                    _valprzUnitIvato = CDec(dataset_listini.Tables(0).Rows(cont).Item("PrezzoIvato"))
                                Next
                            End If
                        End If
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Joins movements to detail rows on IDDocumento and filters by item, supplier, and the
    ''' supplier invoice date and number. The date goes through FormattaDataISO and single quotes in
    ''' the number are doubled before being embedded in the SQL text. TOP (1) with IDDocumento DESC
    ''' takes the newest document when several match.
    ''' </summary>
    Private Function SQL_UltimoPrezzoUnitario_FatturaFornitore(ByVal intIDFornitore As Integer, ByVal intIDArticolo As Integer, ByVal UltimaDataFatt As String, ByVal strUltimoNumFatt As String) As Decimal
        Dim strsql As String = " SELECT TOP (1)TabDocumenti_Dettaglio.PrezzoUnitario   " _
        & "FROM MovimentazioneArticoli INNER JOIN   TabDocumenti_Dettaglio ON MovimentazioneArticoli.IDDocumento = TabDocumenti_Dettaglio.IDDocumento  " _
        & " WHERE (TabDocumenti_Dettaglio.IDarticolo = '" & intIDArticolo & "') AND (MovimentazioneArticoli.DataFattFornitore = '" & FormattaDataISO(UltimaDataFatt) _
& "') AND (MovimentazioneArticoli.NumFattFornitore = '" & Replace(strUltimoNumFatt, "'", "''") & "') AND    (TabDocumenti_Dettaglio.IDAnagrafica = '" & intIDFornitore & "') ORDER BY TabDocumenti_Dettaglio.IDDocumento DESC"
        Return cl._sqlScalar_dbl(strsql)
    End Function

    ''' <summary>
    ''' Same join and filter as the unit price query, returning the VAT code so both values come
    ''' from the same row choice.
    ''' </summary>
    Private Function SQL_UltimaAliquota_FatturaFornitore(ByVal intIDFornitore As Integer, ByVal intIDArticolo As Integer, ByVal UltimaDataFatt As String, ByVal strUltimoNumFatt As String) As Integer
        Dim strsql As String = " SELECT TOP (1)TabDocumenti_Dettaglio.IDCodiceIva   " _
        & "FROM MovimentazioneArticoli INNER JOIN   TabDocumenti_Dettaglio ON MovimentazioneArticoli.IDDocumento = TabDocumenti_Dettaglio.IDDocumento  " _
        & " WHERE (TabDocumenti_Dettaglio.IDarticolo = '" & intIDArticolo & "') AND (MovimentazioneArticoli.DataFattFornitore = '" & FormattaDataISO(UltimaDataFatt) _
    & "') AND (MovimentazioneArticoli.NumFattFornitore = '" & Replace(strUltimoNumFatt, "'", "''") & "') AND    (TabDocumenti_Dettaglio.IDAnagrafica = '" & intIDFornitore & "') ORDER BY TabDocumenti_Dettaglio.IDDocumento DESC"
        Return cl._sqlScalar_int(strsql, Nothing)
    End Function


    ''' <summary>
    ''' Filters the movements table alone on supplier, item, invoice date and number. The column
    ''' read is Sconto followed by the index string.
    ''' </summary>
    Private Function SQL_UltimoScontoGeneric_FatturaFornitore(ByVal intIDFornitore As Integer, ByVal intIDArticolo As Integer, ByVal UltimaDataFatt As String, ByVal strUltimoNumFatt As String, ByVal strIndiceSconto As String) As Decimal
        Dim strsql As String = "SELECT Sconto" & strIndiceSconto & " FROM  MovimentazioneArticoli WHERE (IDAnagrafica = '" & intIDFornitore & "')" _
                                & " AND (IDArticolo = '" & intIDArticolo & "') AND (DataFattFornitore = '" & FormattaDataISO(UltimaDataFatt) & "')" _
                                & " AND (NumFattFornitore = '" & Replace(strUltimoNumFatt, "'", "''") & "')"
        Return cl._sqlScalar_dbl(strsql)
    End Function

    ''' <summary>
    ''' Reads SContoN from the detail row found by SQL_IDRiga_UltimoPrezzoAlCliente, filtering on
    ''' the row ID alone.
    ''' </summary>
    Private Function SQL_UltimoScontoGeneric_FatturaCliente(ByVal IDRiga_UltimoPrezzoAlCliente As Integer, ByVal strIndiceSconto As String) As Decimal
        Dim strsql As String = ("SELECT TabDocumenti_Dettaglio.Sconto" & strIndiceSconto) + " FROM TabDocumenti_Dettaglio WHERE (TabDocumenti_Dettaglio.IDRiga = '" & IDRiga_UltimoPrezzoAlCliente & "') "
        Return cl._sqlScalar_dbl(strsql)
    End Function

    ''' <summary>
    ''' Reads SContoN from the newest loaded row whose ID the caller obtained through MAX(IDRiga),
    ''' requiring Carica = 'True' as that lookup did.
    ''' </summary>
    Private Function SQL_UltimoScontoGeneric_FatturaFornitoreGenerica(ByVal intIDArticolo As Integer, ByVal strIndiceSconto As String, ByVal MaxIDRigaDocFattGenerico As Integer) As Decimal
        Dim strsql As String = ("SELECT TabDocumenti_Dettaglio.Sconto" & strIndiceSconto) + " FROM TabDocumenti_Dettaglio WHERE (TabDocumenti_Dettaglio.Carica = 'True') AND (TabDocumenti_Dettaglio.IDRiga = '" & MaxIDRigaDocFattGenerico & "')  "
        Return cl._sqlScalar_dbl(strsql)
    End Function

    ''' <summary>
    ''' Finds the last unloaded row (Scarica = 'True') for this customer and item, newest document
    ''' first. Rows with PrezzoUnitario 0 are excluded, so a line given away at zero never becomes
    ''' the reference price.
    ''' </summary>
    Private Function SQL_IDRiga_UltimoPrezzoAlCliente(ByVal intIDCliente As Integer, ByVal intIDArticolo As Integer) As Integer
        Dim strsql As String = " SELECT TOP (1) IDRiga " _
        & " FROM TabDocumenti_Dettaglio " _
        & " WHERE (IDarticolo = '" & intIDArticolo & "') AND (Scarica = 'True') AND (IDAnagrafica = '" & intIDCliente & "') " _
        & " AND (PrezzoUnitario <> 0) " _
        & " ORDER BY IDDocumento DESC"
        Return cl._sqlScalar_int(strsql, Nothing)
    End Function

    ''' <summary>
    ''' Unit price of the detail row chosen as the last sale to the customer.
    ''' </summary>
    Private Function SQL_UltimoPrezzo_FatturaCliente(ByVal IDRiga_UltimoPrezzoAlCliente As Integer) As Decimal
        Dim strsql As String = "SELECT TabDocumenti_Dettaglio.PrezzoUnitario FROM TabDocumenti_Dettaglio WHERE (TabDocumenti_Dettaglio.IDRiga = '" & IDRiga_UltimoPrezzoAlCliente & "') "
        Return cl._sqlScalar_dbl(strsql)
    End Function

    ''' <summary>
    ''' VAT code of that same row. Callers convert it to Integer before storing it.
    ''' </summary>
    Private Function SQL_UltimaAliquota_FatturaCliente(ByVal IDRiga_UltimoPrezzoAlCliente As Integer) As Decimal
        Dim strsql As String = "SELECT TabDocumenti_Dettaglio.IDCodiceIva FROM TabDocumenti_Dettaglio WHERE (TabDocumenti_Dettaglio.IDRiga = '" & IDRiga_UltimoPrezzoAlCliente & "') "
        Return cl._sqlScalar_dbl(strsql)
    End Function

    ''' <summary>
    ''' Unit price of the newest loaded row, filtered on row ID and Carica = 'True'.
    ''' </summary>
    Private Function SQL_UltimoPrezzo_FatturaFornitoreGenerica(ByVal intIDArticolo As Integer, ByVal MaxIDRigaDocFattGenerico As Integer) As Decimal
        Dim strsql As String = "SELECT TabDocumenti_Dettaglio.PrezzoUnitario FROM TabDocumenti_Dettaglio WHERE  (TabDocumenti_Dettaglio.Carica = 'True') AND (TabDocumenti_Dettaglio.IDRiga = '" & MaxIDRigaDocFattGenerico & "')  "
        Return cl._sqlScalar_dbl(strsql)
    End Function

    ''' <summary>
    ''' VAT code of the newest loaded row. The callers pass it through Convert.ToInt32.
    ''' </summary>
    Private Function SQL_UltimaAliquota_FatturaFornitoreGenerica(ByVal intIDArticolo As Integer, ByVal MaxIDRigaDocFattGenerico As Integer) As Decimal
        Dim strsql As String = "SELECT TabDocumenti_Dettaglio.IDCodiceIva FROM TabDocumenti_Dettaglio WHERE  (TabDocumenti_Dettaglio.Carica = 'True') AND (TabDocumenti_Dettaglio.IDRiga = '" & MaxIDRigaDocFattGenerico & "')  "
        Return cl._sqlScalar_dbl(strsql)
    End Function

    ''' <summary>
    ''' Mirrors the branching of ValorizzaPrezzi but sets only _intIDCIva, leaving prices, discounts
    ''' and description alone. The parameter has no As clause, so it is Object, and it shadows the
    ''' field: the document type passed in is used here, not IntTipoDocumento.
    ''' </summary>
    Public Sub RecuperaValoreIdCodIvaDaOpzDocumenti(ByVal _intTipoDocumento)
        Dim dataset_listini As DataSet
        Select Case _intTipoDocumento
            ' Repair: the VAT code of the last price-list row, if the flag allows it. An empty
            ' list keeps the current code.
            Case 21 'RIPARAZIONE
                dataset_listini = SQL_TabListiniPrezzi(_intIDArticolo.ToString, _intIDListino.ToString)
                Dim NoV As Integer = dataset_listini.Tables(0).Rows.Count - 1
                For cont = 0 To NoV
                    If _bitIVAPredefinita = False Then _intIDCIva = CType(dataset_listini.Tables(0).Rows(cont).Item("IDCodiceIva"), Integer)
                Next
            Case 4, 10, 11, 14, 15 'ORDINE / BOLLA / FATTURA / PREVENTIVO
                Select Case _VisStatoCampoTesto("PrezzoArticoloInDocAcquisto", "")
                    Case "opzPrezziEScontiAcqDaAnagrafica"
                        'ANAGRAFICA
                        Dim IntIDRigaUltimoArtFatturatoDaUteriormenteAlFornitore As Integer = cl._sqlScalar_int(("SELECT MAX(IDRiga) AS Riga FROM TabDocumenti_Dettaglio AS TabDocumenti_Dettaglio_1 WHERE (IDarticolo = '" & _intIDArticolo) + "') AND (Carica = 'True')", Nothing)
                        If IntIDRigaUltimoArtFatturatoDaUteriormenteAlFornitore <> Nothing Then
                            'PRENDO IL PREZZO DI ACQUISTO E L'IVA DALL'ULTIMA FATTURA INSERITA NON DALL'ANAGRAFICA DI MAGAZZINO 
                            _intIDCIva = Convert.ToInt32(SQL_UltimaAliquota_FatturaFornitoreGenerica(_intIDArticolo, IntIDRigaUltimoArtFatturatoDaUteriormenteAlFornitore))
                        Else
                            If _bitIVAPredefinita = False Then _intIDCIva = cl._sqlScalar_int("SELECT IDCodiceIva FROM ARTICOLI WHERE IDArticolo = '" & _intIDArticolo & "' ", Nothing)
                        End If
                    Case "opzPrezziEScontiAcqDaFattura"
                        ' Supplier-specific history check. When it passes, the date and number
                        ' lookups repeat those of ValorizzaPrezzi so that the VAT code comes from
                        ' the same invoice.
                        If cl._sqlScalar_int(("SELECT MAX(IDRiga) AS Riga FROM TabDocumenti_Dettaglio AS TabDocumenti_Dettaglio_1 WHERE (IDarticolo = '" & _intIDArticolo) + "') AND (Carica = 'True') AND IDAnagrafica = '" & _intIDFornitore & "'", Nothing) <> Nothing Then
                            'PRENDO IL PREZZO DI ACQUISTO E L'IVA DALL'ULTIMA FATTURA INSERITA NON DALL'ANAGRAFICA DI MAGAZZINO 
                            Dim UltimaDataFatt As Date = SQL_UltimaDataFattArticoloAcquistato(_intIDFornitore, _intIDArticolo)
                            Dim strUltimoNumFatt As String = Trim(SQL_UltimoNumFattArticoloFOrnitore(_intIDFornitore, _intIDArticolo, UltimaDataFatt))

                            If _bitIVAPredefinita = False Then _intIDCIva = SQL_UltimaAliquota_FatturaFornitore(_intIDFornitore, _intIDArticolo, UltimaDataFatt, strUltimoNumFatt)
                        Else
                            If _bitIVAPredefinita = False Then _intIDCIva = cl._sqlScalar_int("SELECT IDCodiceIva FROM ARTICOLI WHERE IDArticolo = '" & _intIDArticolo & "' ", Nothing)
                        End If
                    Case "opzPrezziEScontiAcqDaMovimenti"
                        ' Identical to the supplier-record option above, since the two options
                        ' differ only in where the discounts come from.
                        Dim IntIDRigaUltimoArtFatturatoDaUteriormenteAlFornitore As Integer = cl._sqlScalar_int(("SELECT MAX(IDRiga) AS Riga FROM TabDocumenti_Dettaglio AS TabDocumenti_Dettaglio_1 WHERE (IDarticolo = '" & _intIDArticolo) + "') AND (Carica = 'True')", Nothing)
                        If IntIDRigaUltimoArtFatturatoDaUteriormenteAlFornitore <> Nothing Then
                            'PRENDO IL PREZZO DI ACQUISTO E L'IVA DALL'ULTIMA FATTURA INSERITA NON DALL'ANAGRAFICA DI MAGAZZINO 
                            _intIDCIva = Convert.ToInt32(SQL_UltimaAliquota_FatturaFornitoreGenerica(_intIDArticolo, IntIDRigaUltimoArtFatturatoDaUteriormenteAlFornitore))
                        Else
                            If _bitIVAPredefinita = False Then _intIDCIva = cl._sqlScalar_int("SELECT IDCodiceIva FROM ARTICOLI WHERE IDArticolo = '" & _intIDArticolo & "' ", Nothing)
                        End If
                End Select
            Case Else
                ' Association lookup kept for the two options that fall back on it. No description
                ' is read here.
                Dim intIDClienteAss As Integer = cl._sqlScalar_int("SELECT ID FROM ARTICOLI_CLIENTE WHERE IDAnagrafica = '" & _intIDCliente & "' AND IDArticolo = '" & _intIDArticolo & "'", Nothing)

                Select Case _VisStatoCampoTesto("PrezzoArticoloInDoc", "")
                    Case "opzUltimoPrezzoCliente"
                        ' Same precedence as ValorizzaPrezzi: last sale, then association, then
                        ' price list.
                        Dim IntIDRigaUltimoPrezzoAlCliente As Integer = SQL_IDRiga_UltimoPrezzoAlCliente(_intIDCliente, _intIDArticolo)
                        If IntIDRigaUltimoPrezzoAlCliente <> Nothing Then
                            'PRENDO IL PREZZO DI VENDITA E L'IVA DALL'ULTIMO DOCUMENTO EMESSO PER IL CLIENTE
                            If _bitIVAPredefinita = False Then _intIDCIva = CType(SQL_UltimaAliquota_FatturaCliente(IntIDRigaUltimoPrezzoAlCliente), Integer)
                        Else
                            If intIDClienteAss <> Nothing Then
                                If _bitIVAPredefinita = False Then _intIDCIva = CType(cl._sqlScalar_dbl("SELECT IDCodiceIVA FROM ARTICOLI_CLIENTE WHERE IDAnagrafica = '" & _intIDCliente & "' AND IDArticolo = '" & _intIDArticolo & "'"), Integer)
                            Else
                                dataset_listini = SQL_TabListiniPrezzi(_intIDArticolo.ToString, _intIDListino.ToString)
                                Dim NoV As Integer = dataset_listini.Tables(0).Rows.Count - 1
                                For cont = 0 To NoV
                                    If _bitIVAPredefinita = False Then _intIDCIva = CType(dataset_listini.Tables(0).Rows(cont).Item("IDCodiceIva"), Integer)
                                Next
                            End If
                        End If
                    Case "opzPrzListinoEScNominativo"
                        ' VAT code from the last price-list row only.
                        dataset_listini = SQL_TabListiniPrezzi(_intIDArticolo.ToString, _intIDListino.ToString)
                        Dim NoV As Integer = dataset_listini.Tables(0).Rows.Count - 1
                        For cont = 0 To NoV
                            If _bitIVAPredefinita = False Then _intIDCIva = CType(dataset_listini.Tables(0).Rows(cont).Item("IDCodiceIva"), Integer)
                        Next
                    Case "opzPrzEScAssociati"
                        Dim IntIDRigaUltimoPrezzoAlCliente As Integer = SQL_IDRiga_UltimoPrezzoAlCliente(_intIDCliente, _intIDArticolo)

                        'Controllo che non sia della nuova versione del modulo acquisto che genera una riga per ogni prezzo 'invece che 'x' 'PER INTANTO MESSO UNA LIMITAZIONE POTREBBE CAUSARE PROBLEMI'
                        Dim strCodAttivaz As String = _LeggiCodAttivazLicenza()
                        ' Same licence check as in ValorizzaPrezzi: a matching activation code
                        ' clears the last-sale row ID so it cannot supply the VAT code.
                        Dim ValoriCodAttivazUltimaVersDocDettAcquisto As New ArrayList
                        ValoriCodAttivazUltimaVersDocDettAcquisto.Add("ACTIVATION_CODE_1")
                        ValoriCodAttivazUltimaVersDocDettAcquisto.Add("ACTIVATION_CODE_2")
                        ValoriCodAttivazUltimaVersDocDettAcquisto.Add("ACTIVATION_CODE_3")
                        ValoriCodAttivazUltimaVersDocDettAcquisto.Add("ACTIVATION_CODE_4")
                        For Each ValCodAttivaz In ValoriCodAttivazUltimaVersDocDettAcquisto
                            If ValCodAttivaz = strCodAttivaz Then
                                IntIDRigaUltimoPrezzoAlCliente = Nothing
                            End If
                        Next
                        ' The association decides first, then the surviving last-sale row, then
                        ' the price list, matching the order used for prices in ValorizzaPrezzi.
                        If intIDClienteAss <> Nothing Then
                            If _bitIVAPredefinita = False Then _intIDCIva = CType(cl._sqlScalar_dbl("SELECT IDCodiceIVA FROM ARTICOLI_CLIENTE WHERE IDAnagrafica = '" & _intIDCliente & "' AND IDArticolo = '" & _intIDArticolo & "'"), Integer)
                        Else
                            If IntIDRigaUltimoPrezzoAlCliente <> Nothing Then
                                If _bitIVAPredefinita = False Then _intIDCIva = CType(SQL_UltimaAliquota_FatturaCliente(IntIDRigaUltimoPrezzoAlCliente), Integer)
                            Else
                                dataset_listini = SQL_TabListiniPrezzi(_intIDArticolo.ToString, _intIDListino.ToString)
                                Dim NoV As Integer = dataset_listini.Tables(0).Rows.Count - 1
                                For cont = 0 To NoV
                                    If _bitIVAPredefinita = False Then _intIDCIva = CType(dataset_listini.Tables(0).Rows(cont).Item("IDCodiceIva"), Integer)
                                Next
                            End If
                        End If
                End Select
        End Select
    End Sub


End Class
