Imports System.Data.SqlClient
Imports System.Windows.Forms
Partial Public Class frmArtSottoscortaPerOrdine
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the existing grid row contaRigheDaIns from one ARTICOLI record plus lookups for VAT,
    ''' account, cost centre, price list and warehouse. It then calls CalcoliInDettagli on that row
    ''' only. The QtaInsArticolo argument is replaced by the article's reorder quantity.
    ''' ValintIDFornRif and ValstrFornRif are replaced when a matching earlier loading row exists.
    ''' Any exception is caught and shown in a message box and is not passed to the caller. Cells
    ''' set before the failure keep their new values.
    ''' </summary>
    Public Sub InserisciArticoloInRiga(ByVal QtaInsArticolo As Decimal, intIDMagazzino As Integer, ByVal intIDArt As Integer, ByVal strSerialeLotto As String, ByVal valoreDataScad As Object, ByVal intIDTaglia As Integer, ByVal intIDColore As Integer, ByVal strColore As String, ByVal strTaglia As String, ByVal ValintIDFornRif As Int32, ByVal ValstrFornRif As String, ByVal valoreDataProdLotto As Object, contaRigheDaIns As Integer, GGNumRiga As Object)
        ' Both lot dates become Nullable values here. Later they are written as dates, or as an
        ' empty string when they have no value, and they are also passed to the stock query.
        Dim dataScad As Nullable(Of DateTime) = ToNullableDate(valoreDataScad)
        Dim dataProd As Nullable(Of DateTime) = ToNullableDate(valoreDataProdLotto)

        Dim percRic As Decimal 'percentuale di ricarico
        Dim IntIDCodIva As Int32 = 0
        Dim intIDCategorie As Int32 = 0
        Dim intIDcontoAcquisti As Int32 = 0
        Dim sngPercProvvig As Decimal

        Dim decPercSCR1 As Decimal
        Dim decPercSCR2 As Decimal
        Dim decPercSCR3 As Decimal
        Dim strNumDoc As String = ""
        Dim strCategoria As String = ""
        Dim strDescrizione As String = ""
        Dim strUnitaMisura As String = ""
        Dim strCodArticolo As String = ""
        Dim IntIDListino As Integer = 0
        Dim strMagazzino As String
        Dim IntCentroDiCosto As Integer = 0
        Dim appoggiostringa3 As String
        Dim appoggiostringa4 As String

        ' Both prices are filled only for document types 4 and 14. For any other type they stay 0,
        ' and 0 is what the three price columns receive.
        Dim decTempPrezzoUnitDocNetto As Decimal = 0 ' Inizializza con un valore predefinito
        Dim decTempPrezzoUnitDocAlLordo As Decimal = 0 ' Inizializza con un valore predefinito

        Dim intTipoArt As Integer = 0 'per impostare le colonne

        Dim prezzoAcq As Decimal
        Dim przAcquistoIvato As Decimal
        Dim IDMagAssociato As Int32 = 0
        Dim strSottoCategoria As String = ""
        Dim strMarca As String = ""
        ' The discount percentages are Decimal locals, so they default to 0. They change only when
        ' an earlier loading row is found.
        Dim QtaMinima As Decimal
        Try

            ' Controllo sulla validità degli indici di riga
            If contaRigheDaIns < 0 OrElse contaRigheDaIns >= dgDettagli.Rows.Count Then
                Throw New IndexOutOfRangeException("Indice riga non valido: " & contaRigheDaIns.ToString)
            End If

            ' Owner must be an instance of the form named in FormPadre. A missing or different
            ' owner raises InvalidOperationException, which the Catch block at the end turns into
            ' the error message.
            Select Case FormPadre
                Case "Form_Documenti"
                    'carica il listino predefinito secondo il centro di costo selezionato nel documento
                    Dim FP1 = TryCast(Owner, Form_Documenti) ' è il form PADRE che ha aperto questo (quindi Owner da accesso alle sue propietà)
                    If FP1 Is Nothing Then Throw New InvalidOperationException("La form padre Form_Documenti non è disponibile.")

                    ' SelectedValue goes through DbDecimal before Convert.ToInt32. A Decimal such
                    ' as 2.5 would be rounded to even by Convert.ToInt32, giving 2.
                    IntIDListino = Convert.ToInt32(DbDecimal(FP1.cmbListino.SelectedValue))
                    IntCentroDiCosto = Convert.ToInt32(DbDecimal(FP1.cmbCentriDiCosto.SelectedValue))
                Case "FormSkIntervento"
                    Dim FP2 = TryCast(Owner, FormSkIntervento) ' è il form PADRE che ha aperto questo (quindi Owner da accesso alle sue propietà)
                    If FP2 Is Nothing Then Throw New InvalidOperationException("La form padre FormSkIntervento non è disponibile.")

                    IntIDListino = Convert.ToInt32(DbDecimal(FP2.cmbListino.SelectedValue))
                    IntCentroDiCosto = Convert.ToInt32(DbDecimal(FP2.cmbCentriDiCosto.SelectedValue))
                Case "VBTouch_Screen"
                    Dim FP3 = TryCast(Owner, VBTouch_Screen) ' è il form PADRE che ha aperto questo (quindi Owner da accesso alle sue propietà)
                    If FP3 Is Nothing Then Throw New InvalidOperationException("La form padre VBTouch_Screen non è disponibile.")

                    IntIDListino = Convert.ToInt32(DbDecimal(FP3.cmbListino.SelectedValue))
                    ' The touch screen provides a price list but no cost centre, so the row shows
                    ' the generic "Centri di Costo" link.
                    IntCentroDiCosto = 0

                Case "Form_SituazioniScorte"
                    'in questo caso non c'è un listino selezionato perchè copio da SituazionScorte, quindi devo prendere il prezzo dalla tabella articoli per popolare la riga
                    ' intanto inizializzo a zero
                    IntIDListino = 0
                    ' With price list 0, the VAT lookup in TabListiniPrezzi and the markup lookup
                    ' both run with IDListino 0. The ModListino cell later shows "Nessun Listino".
                    IntCentroDiCosto = 0
                Case Else
                    IntIDListino = 0
                    IntCentroDiCosto = 0
            End Select

            strNumDoc = ""
            ' Written to the Anno column further down, so it must be reset before any cell is
            ' filled.
            intAnnoDocumento = 0

            Dim sql_Art As String = "SELECT IDTipologiaArticolo, CodiceArticolo, QtàMinima, QtàRiordino, Descrizione, UM, IDcategorie, Marca, Provvigione, IDContoAcquisti, IDContoVendita, " &
                                    "IDAnagraficaFornitore, UltimoFornitore, PrezzoFornitore, PrezzoFornitoreIvato, IDMagazzinoAssociato, Sc1Art, Sc2Art, Sc3Art " &
                                    "FROM ARTICOLI WHERE IDArticolo = @IDArticolo"

            Using cmd1 = VariabiliGlobali.cl._command_for_SqlDataReader(sql_Art)
                cmd1.Parameters.Add("@IDArticolo", SqlDbType.Int).Value = intIDArt

                ' With CommandBehavior.CloseConnection, disposing this reader also closes its
                ' connection. The reader stays open until the end of the row filling, because the
                ' price fallback further down still reads dr1.
                Using dr1 = cmd1.ExecuteReader(CommandBehavior.CloseConnection)
                    ' A missing article stops the method before any grid cell is written, so the
                    ' row keeps its previous content.
                    If Not dr1.Read Then Throw New InvalidOperationException("Articolo non trovato. IDArticolo: " & intIDArt.ToString)

                    QtaMinima = DbDecimal(dr1("QtàMinima"))

                    ' The caller's quantity is replaced by the reorder quantity. For example,
                    ' QtàRiordino NULL gives 1, 0 gives 1 through the next check, and 12 gives 12.
                    If dr1("QtàRiordino") Is System.DBNull.Value Then
                        QtaInsArticolo = 1
                    Else
                        QtaInsArticolo = DbDecimal(dr1("QtàRiordino"))
                    End If
                    If QtaInsArticolo = 0 Then
                        QtaInsArticolo = 1
                    End If

                    ' A nonzero associated warehouse later overrides the warehouse passed in, but
                    ' only for rows whose article ID is not 0.
                    IDMagAssociato = Convert.ToInt32(DbDecimal(dr1("IDMagazzinoAssociato")))
                    intTipoArt = Convert.ToInt32(DbDecimal(dr1("IDTipologiaArticolo")))
                    strCodArticolo = SafeText(dr1("CodiceArticolo")).Trim()
                    strDescrizione = SafeText(dr1("Descrizione")).Trim()
                    strUnitaMisura = SafeText(dr1("UM")).Trim()
                    intIDCategorie = Convert.ToInt32(DbDecimal(dr1("IDcategorie")))
                    strMarca = SafeText(dr1("Marca")).Trim()
                    sngPercProvvig = DbDecimal(dr1("Provvigione"))

                    ' Only the category is resolved to text here. strSottoCategoria stays empty
                    ' and is written as an empty string.
                    strCategoria = SQL_RicavacategoriaXID(intIDCategorie)
                    ' intIDcontoAcquisti holds the purchase account for type 4 and the sales
                    ' account for every other type. Either one falls back to the default in
                    ' TAB_PARAMETRI when the article's column reads as 0.
                    If intTipoDocumento = 4 Then ' è un ddt in entrata
                        If DbDecimal(dr1("IDContoAcquisti")) = 0 Then
                            intIDcontoAcquisti = VariabiliGlobali.cl._sqlScalar_int("SELECT IDContoAcq FROM TAB_PARAMETRI", Nothing)
                        Else
                            intIDcontoAcquisti = Convert.ToInt32(DbDecimal(dr1("IDContoAcquisti")))
                        End If
                    Else
                        ' è un ddt in uscita
                        If DbDecimal(dr1("IDContoVendita")) = 0 Then
                            intIDcontoAcquisti = VariabiliGlobali.cl._sqlScalar_int("SELECT IDContoVend FROM TAB_PARAMETRI", Nothing)
                        Else
                            intIDcontoAcquisti = Convert.ToInt32(DbDecimal(dr1("IDContoVendita")))
                        End If
                    End If

                    ' These two values go to the prezzoAcquisto and przAcquistoIvato columns
                    ' whatever happens to the unit price. For type 4 and 14 documents they also
                    ' serve as the unit price when no earlier price is found.
                    prezzoAcq = DbDecimal(dr1("PrezzoFornitore"))
                    przAcquistoIvato = DbDecimal(dr1("PrezzoFornitoreIvato"))

                    ' The exemption flag is read for the customer held in
                    ' VariabiliGlobali.intIDCliente, not for the article's supplier.
                    Dim ClienteEsenteIva As Boolean = VariabiliGlobali.cl.sqlScalar_bit("SELECT SelezionataIVA FROM ANAGRAFICA WHERE IDAnagrafica = " & VariabiliGlobali.intIDCliente.ToString)
                    ' For exempt customers, the customer's default VAT code wins here. The type 4
                    ' and 14 branches and the fallback for a zero code below do not replace it,
                    ' unless that default is 0.
                    If ClienteEsenteIva = True Then
                        ' prende codice base clienti
                        IntIDCodIva = SQL_IvaPredefinitaCliente(VariabiliGlobali.intIDCliente)
                    Else
                        ' For non-exempt customers, the first candidate is the VAT code stored for
                        ' this article in the selected price list.
                        IntIDCodIva = VariabiliGlobali.cl._sqlScalar_int("SELECT IDCodiceIva FROM TabListiniPrezzi WHERE IDArticolo = " & intIDArt.ToString & " AND IDListino = " & IntIDListino.ToString, Nothing)
                    End If


                    ' The markup percentage comes from the article and price list pair, and is
                    ' only written to the percentRic column.
                    percRic = SQL_ricavaPercRic(intIDArt, IntIDListino) 'ricavo percentuale di ricarico


                    ' Se il documento è un DDT in entrata (4), un buono di carico (14) allora cerco nell'ultima riga inserita l'articolo(AL MOMENTO DELL'INSERIMENTO IN DOCUMENTI
                    '(è disattivata questa funzione se il documento è una stima o RIENTRO PER REINSERIMENTO E FATTURAZIONE IN SPESA.)
                    If intTipoDocumento = 4 OrElse intTipoDocumento = 14 Then

                        ' For inbound documents, the article's own VAT code replaces the one taken
                        ' from the price list.
                        If ClienteEsenteIva = False Then 'se non è un cliente IVA esente
                            IntIDCodIva = VariabiliGlobali.cl._sqlScalar_int("SELECT IDCodiceIva FROM ARTICOLI WHERE IDArticolo = " & intIDArt.ToString, Nothing) 'sovrascrivo
                        End If

                        Dim sql As String
                        ' Both queries return at most one row of loading lines (Carica = 1) for
                        ' this article. The first is ordered by ascending PrezzoUnitario, the
                        ' second by descending IDRiga.
                        If opzFornPrezzoBasso.Checked Then
                            ' voglio il prezzo più basso precaricato
                            sql = "SELECT TOP (1) MIN(PrezzoUnitario) AS PrezzoUnitario, Sconto1, Sconto2, Sconto3, IdFornitoreRiferimento, NomeFornitoreRiferimento," &
                                  " IDRiga FROM TabDocumenti_Dettaglio WHERE Carica = @Carica AND IDArticolo = @IDArticolo" &
                                  " GROUP BY Sconto1, Sconto2, Sconto3, IdFornitoreRiferimento, NomeFornitoreRiferimento, IDRiga ORDER BY PrezzoUnitario"
                        Else
                            ' voglio il prezzo ultimo precaricato
                            sql = "SELECT TOP (1) MAX(IDRiga) AS IDRiga, PrezzoUnitario, Sconto1, Sconto2, Sconto3, IdFornitoreRiferimento, NomeFornitoreRiferimento" &
                                  " FROM TabDocumenti_Dettaglio WHERE Carica = @Carica AND IDArticolo = @IDArticolo" &
                                  " GROUP BY Sconto1, Sconto2, Sconto3, IdFornitoreRiferimento, NomeFornitoreRiferimento, PrezzoUnitario ORDER BY IDRiga DESC"
                        End If

                        Using cmd2 = VariabiliGlobali.cl._command_for_SqlDataReader(sql)
                            ' Only detail rows flagged as loading are considered, so sales rows
                            ' never supply the purchase price.
                            cmd2.Parameters.Add("@Carica", SqlDbType.Bit).Value = True
                            cmd2.Parameters.Add("@IDArticolo", SqlDbType.Int).Value = intIDArt

                            Using dr2 As SqlDataReader = cmd2.ExecuteReader(CommandBehavior.CloseConnection)
                                ' When no row exists, the net price stays 0 and the article
                                ' fallback below takes over. The discounts then stay 0 and the
                                ' supplier arguments stay as the caller passed them.
                                If dr2.Read Then
                                    decTempPrezzoUnitDocNetto = DbDecimal(dr2("PrezzoUnitario"))
                                    ' The gross price is derived from the net price and the VAT
                                    ' code chosen above. For an exempt customer, that is the
                                    ' customer's default code.
                                    decTempPrezzoUnitDocAlLordo = Modulo_IvaPredefinita.CalcoloIVA(decTempPrezzoUnitDocNetto, IntIDCodIva)
                                    decPercSCR1 = DbDecimal(dr2("Sconto1"))
                                    decPercSCR2 = DbDecimal(dr2("Sconto2"))
                                    decPercSCR3 = DbDecimal(dr2("Sconto3"))
                                    ' sovrascrivo le variabili con quelle trovate
                                    ValintIDFornRif = Convert.ToInt32(DbDecimal(dr2("IdFornitoreRiferimento")))
                                    ValstrFornRif = SafeText(dr2("NomeFornitoreRiferimento")).Trim()
                                End If
                            End Using
                        End Using

                        ' A found row whose price is 0 also triggers this fallback. In that case
                        ' its discounts and supplier are kept, while the prices come from
                        ' ARTICOLI.
                        If decTempPrezzoUnitDocNetto = 0 Then
                            ' sul documento precedente non hanno trovato nulla , ma se c'è preso dalla tabella articolo
                            '(è il prezzo di LISTINO BASE di acquisto, base netto, lordo, e sconti)
                            decTempPrezzoUnitDocNetto = DbDecimal(dr1("PrezzoFornitore"))
                            ' The gross price is taken straight from PrezzoFornitoreIvato and is
                            ' not recalculated from the VAT code.
                            decTempPrezzoUnitDocAlLordo = DbDecimal(dr1("PrezzoFornitoreIvato"))
                            If ClienteEsenteIva = False Then
                                IntIDCodIva = VariabiliGlobali.cl._sqlScalar_int("SELECT IDCodiceIva FROM ARTICOLI WHERE IDArticolo = " & intIDArt.ToString, Nothing)
                            End If
                            'lascio gli sconti e il Fornit Rif precedenti
                        End If

                    End If


                    dgDettagli.Item("col_quantitàMinima", contaRigheDaIns).Value = QtaMinima

                    ' The ordered quantity uses the warehouse argument as received, before the
                    ' associated or default warehouse replaces it, with the fixed type value 4.
                    dgDettagli.Item("col_quantitàOrdinata", contaRigheDaIns).Value = ModSQL_MOvimentazione.SQL_RicavaQtàimpegnata_ordinata(CStr(intIDArt), CStr(intIDMagazzino), 4)

                    ' The row starts selected, so it is included unless the user unticks it.
                    dgDettagli.Item("Col_SelezionaInDg", contaRigheDaIns).Value = True
                    dgDettagli.Item("Col_nPos", contaRigheDaIns).Value = GGNumRiga

                    ' The row is not yet tied to a document, so the document ID is 0 and the
                    ' number is empty.
                    dgDettagli.Item("IDDocumento", contaRigheDaIns).Value = 0  'intIDDocumento
                    dgDettagli.Item("NumDoc", contaRigheDaIns).Value = strNumDoc    'numero documento
                    dgDettagli.Item("CodArticolo", contaRigheDaIns).Value = strCodArticolo  'codice articolo
                    dgDettagli.Item("Descrizione", contaRigheDaIns).Value = strDescrizione  'descrizione
                    dgDettagli.Item("categoria", contaRigheDaIns).Value = strCategoria  'categoria
                    dgDettagli.Item("col_SottoCategoria", contaRigheDaIns).Value = strSottoCategoria  'sottocategoria
                    dgDettagli.Item("col_Marca", contaRigheDaIns).Value = strMarca    'marca
                    dgDettagli.Item("UnitàM", contaRigheDaIns).Value = strUnitaMisura  'unità di misura
                    ' The editable icon is used for every nonzero article ID. For example, ID 0
                    ' with type 99 or type 0 gets the disabled icon, while ID 0 with type 5 or any
                    ' other type gets the editable one.
                    If intIDArt = 0 AndAlso intTipoArt = 5 Then
                        dgDettagli.Item("col_ModArticolo", contaRigheDaIns).Value = My.Resources.edita_InRiga
                    ElseIf intIDArt = 0 AndAlso intTipoArt = 99 Then
                        dgDettagli.Item("col_ModArticolo", contaRigheDaIns).Value = My.Resources.edita_InRigaDIsabled
                    ElseIf intIDArt = 0 AndAlso intTipoArt = 0 Then
                        dgDettagli.Item("col_ModArticolo", contaRigheDaIns).Value = My.Resources.edita_InRigaDIsabled
                    Else
                        dgDettagli.Item("col_ModArticolo", contaRigheDaIns).Value = My.Resources.edita_InRiga
                    End If
                    ' Type 99 rows blank the VAT, cost-centre and account link cells. IntIDCodIva
                    ' is still written to IDCodIva below, possibly 0.
                    If intTipoArt <> 99 Then
                        ' solo se non è una nota scrive in quelle colonne
                        If IntIDCodIva = 0 Then
                            IntIDCodIva = VariabiliGlobali.cl._sqlScalar_int("SELECT IDCodiceIva FROM ARTICOLI WHERE IDArticolo = " & intIDArt.ToString, Nothing)
                        End If
                        If IntIDCodIva = 0 Then
                            dgDettagli.Item("AliquotaIVA", contaRigheDaIns).Value = "Selezionare Aliquota"
                        Else
                            dgDettagli.Item("AliquotaIVA", contaRigheDaIns).Value = SQL_RicavaDescrIva(IntIDCodIva).ToString & "  (Apri...)"
                        End If
                        ' Cost centre 0 shows a generic link text. Otherwise the description comes
                        ' from TabRifCodici.
                        If IntCentroDiCosto = 0 Then
                            dgDettagli.Item("CentroDiCosto", contaRigheDaIns).Value = "Centri di Costo" & "  (Apri...)"
                        Else
                            appoggiostringa3 = SafeText(VariabiliGlobali.cl.sqlScalar_str("SELECT Descrizione FROM TabRifCodici WHERE ID = " & IntCentroDiCosto.ToString)).Trim()
                            dgDettagli.Item("CentroDiCosto", contaRigheDaIns).Value = appoggiostringa3 & "  (Apri...)"
                        End If
                        ' The account link shows the Tab_TipoConto description, whether the ID is
                        ' the purchase or the sales account.
                        If intIDcontoAcquisti = 0 Then
                            dgDettagli.Item("colTipoConto", contaRigheDaIns).Value = "Tipo di Conto" & "  (Apri...)"
                        Else
                            appoggiostringa4 = SafeText(VariabiliGlobali.cl.sqlScalar_str("SELECT Descrizione FROM Tab_TipoConto WHERE IDTipoConto = " & intIDcontoAcquisti.ToString)).Trim()
                            dgDettagli.Item("colTipoConto", contaRigheDaIns).Value = appoggiostringa4 & "  (Apri...)"
                        End If
                    Else
                        dgDettagli.Item("AliquotaIVA", contaRigheDaIns).Value = ""
                        dgDettagli.Item("CentroDiCosto", contaRigheDaIns).Value = ""
                        dgDettagli.Item("colTipoConto", contaRigheDaIns).Value = ""
                    End If

                    'imposta solo se intIDArt non è zero
                    If intIDArt <> 0 Then
                        If IntIDListino = 0 Then
                            dgDettagli.Item("ModListino", contaRigheDaIns).Value = "Nessun Listino"
                        Else
                            ' The link text is the price-list name followed by "  (Apri...)", the
                            ' suffix used by all clickable link cells in this row.
                            dgDettagli.Item("ModListino", contaRigheDaIns).Value = ModSQL_TabListiniDescrizione.RicavaNomeListino(IntIDListino) & "  (Apri...)"
                        End If


                        '13.05.2014 Riattivo perchè devo gestire il caricamento del magazzino secondo le preferenze
                        If IDMagAssociato <> 0 Then intIDMagazzino = IDMagAssociato
                        ' se è zero il magazzino passatomi, vuol dire che non c'è un documento a monte
                        ' E devo gestirmi io il magazzino da uilizzare
                        If intIDMagazzino = 0 Then
                            ' si tratta di un documento NUOVO di cui non ho specificato ancora il magazzino
                            ' leggo nel pannello parametri il magazzino predefinito
                            intIDMagazzino = VariabiliGlobali.cl._sqlScalar_int("SELECT IDMagazzinoPredef FROM TAB_PARAMETRI", Nothing)
                            ' The order of precedence is: associated warehouse, then the warehouse
                            ' passed in, then IDMagazzinoPredef, then 1. For example, passed 0,
                            ' associated 0 and parameter 0 gives 1, while passed 5 and associated
                            ' 3 gives 3.
                            If intIDMagazzino <> 0 Then
                                'ok prosegue
                            Else
                                ' altrimenti lo setto a 1 per sicurezza
                                intIDMagazzino = 1
                            End If
                        End If

                        ' The resolved warehouse ID is also what colIDMagazzino and the stock
                        ' query below receive.
                        strMagazzino = SafeText(VariabiliGlobali.cl.sqlScalar_str("SELECT Magazzino FROM TabMagazzini WHERE IDMagazzino = " & intIDMagazzino.ToString)).Trim()
                        dgDettagli.Item("Magazzino", contaRigheDaIns).Value = strMagazzino & "  (Apri...)"
                    Else
                        dgDettagli.Item("ModListino", contaRigheDaIns).Value = ""
                        dgDettagli.Item("Magazzino", contaRigheDaIns).Value = ""
                    End If


                    ' The ID columns store the raw IDs behind the link texts written above, so a
                    ' later edit or save can work from them.
                    dgDettagli.Item("Listino", contaRigheDaIns).Value = IntIDListino

                    dgDettagli.Item("IDCentroDiCosto", contaRigheDaIns).Value = IntCentroDiCosto
                    dgDettagli.Item("colIDMagazzino", contaRigheDaIns).Value = intIDMagazzino
                    ' This column receives the purchase or sales account chosen earlier, despite
                    ' the variable's name.
                    dgDettagli.Item("IDTipoConto", contaRigheDaIns).Value = intIDcontoAcquisti
                    ' This is the reorder quantity, or 1, taken from ARTICOLI. It is not the
                    ' argument the caller passed.
                    dgDettagli.Item("Quantità", contaRigheDaIns).Value = QtaInsArticolo
                    ' The 4-decimal price and the VAT-exclusive price get the same net value. The
                    ' VAT-inclusive price gets the gross value computed or read above.
                    dgDettagli.Item("PrzUnit4dec", contaRigheDaIns).Value = decTempPrezzoUnitDocNetto
                    dgDettagli.Item("PrzIvaEscl", contaRigheDaIns).Value = decTempPrezzoUnitDocNetto
                    dgDettagli.Item("PrzIvaIncl", contaRigheDaIns).Value = decTempPrezzoUnitDocAlLordo
                    dgDettagli.Item("Sconto1", contaRigheDaIns).Value = decPercSCR1
                    dgDettagli.Item("Sconto2", contaRigheDaIns).Value = decPercSCR2
                    dgDettagli.Item("Sconto3", contaRigheDaIns).Value = decPercSCR3
                    dgDettagli.Item("IDarticolo", contaRigheDaIns).Value = intIDArt
                    dgDettagli.Item("IDCodIva", contaRigheDaIns).Value = IntIDCodIva
                    dgDettagli.Item("Anno", contaRigheDaIns).Value = intAnnoDocumento
                    dgDettagli.Item("IDCategorie", contaRigheDaIns).Value = intIDCategorie

                    ' Commission, markup and article purchase prices are copied as read. They feed
                    ' the row calculation done by CalcoliInDettagli.
                    dgDettagli.Item("Provv", contaRigheDaIns).Value = sngPercProvvig
                    dgDettagli.Item("percentRic", contaRigheDaIns).Value = percRic
                    dgDettagli.Item("prezzoAcquisto", contaRigheDaIns).Value = prezzoAcq
                    dgDettagli.Item("przAcquistoIvato", contaRigheDaIns).Value = przAcquistoIvato
                    ' New rows never have withholding tax or a warehouse unload flagged, whatever
                    ' the article's settings are.
                    dgDettagli.Item("CalcRitAcconto", contaRigheDaIns).Value = False
                    dgDettagli.Item("ScaricaMagazzino", contaRigheDaIns).Value = False

                    ' Stock is computed for the resolved warehouse and for the exact size, colour,
                    ' lot, lot dates and reference supplier. The supplier comes from the history
                    ' row when one was found.
                    dgDettagli.Item("Giacenza", contaRigheDaIns).Value = ModSQL_MOvimentazione.SQL_RicavaGiacenzaArticoloPerTipologiaArt(intIDArt, intIDMagazzino, intTipoArt, strTaglia, strColore, strSerialeLotto, dataScad, dataProd, ValintIDFornRif, 0)

                    ' The cell formatting runs before the lot and variant values are written, and
                    ' depends only on the row index and the article type.
                    FormattaCellaLottiEScadenze(contaRigheDaIns, intTipoArt)
                    FormattaCellaPrezziEImporti(contaRigheDaIns)
                    dgDettagli.Item("SerialeLotto", contaRigheDaIns).Value = strSerialeLotto
                    ' When there is no expiry date, an empty string is stored instead of a date,
                    ' so readers of this cell must accept both.
                    If dataScad.HasValue Then
                        dgDettagli.Item("DataScadLotto", contaRigheDaIns).Value = dataScad.Value
                    Else
                        dgDettagli.Item("DataScadLotto", contaRigheDaIns).Value = ""
                    End If
                    dgDettagli.Item("IDTipologiaArt", contaRigheDaIns).Value = intTipoArt
                    dgDettagli.Item("IDTaglia", contaRigheDaIns).Value = intIDTaglia
                    dgDettagli.Item("IDColore", contaRigheDaIns).Value = intIDColore
                    dgDettagli.Item("Colore", contaRigheDaIns).Value = strColore
                    dgDettagli.Item("Taglia", contaRigheDaIns).Value = strTaglia

                    ' Supplier 0 shows a prompt text and stores 0. Otherwise the ID and name stay
                    ' paired as found or passed.
                    If ValintIDFornRif = 0 Then
                        dgDettagli.Item("IdFornRiferimento", contaRigheDaIns).Value = 0
                        dgDettagli.Item("NomeFornitoreRif", contaRigheDaIns).Value = "Selezionare un fornitore"
                    Else
                        dgDettagli.Item("IdFornRiferimento", contaRigheDaIns).Value = ValintIDFornRif
                        dgDettagli.Item("NomeFornitoreRif", contaRigheDaIns).Value = ValstrFornRif
                    End If

                    'mod 12.11.2012
                    If dataProd.HasValue Then
                        dgDettagli.Item("DataProdLotto", contaRigheDaIns).Value = dataProd.Value
                    Else
                        dgDettagli.Item("DataProdLotto", contaRigheDaIns).Value = ""
                    End If

                    ' imposta che siamo entrati nella sub, la abilita che provv e impon non sono stati calcolati
                    ' QUESTO AVVIENE AUTOMATICAMENTE ALL'INSERIMENTO DELL'ULTIMO ARTICOLO IN GRIGLIA PER COMPLETARE IL CALCOLO
                    ' CHIAMANDO LA FUNZIONE, MA ORA LO CHIAMO QUI MANUALMENTE
                    _PROVV_IMPOST_IN_TABELLA = True
                    ' Raggiorna SOLO UNA RIGA

                    CalcoliInDettagli(contaRigheDaIns)
                    If VariabiliGlobali.CollectionArtInDoc IsNot Nothing Then
                        If VariabiliGlobali.CollectionArtInDoc.Count > 0 Then
                            ' incrementa di una riga la prox riga da uscire
                            contaRigheDaIns += 1
                        End If
                    End If

                End Using
            End Using
        Catch ex As Exception
            ' The user sees the article ID and the exception message. Execution then returns
            ' normally, so the caller cannot tell that the row was not fully filled.
            MessageBox.Show("Si è verificato un errore durante l'inserimento dell'articolo nella riga del documento." & Environment.NewLine & Environment.NewLine &
                      "ID articolo: " & intIDArt.ToString & Environment.NewLine &
                      "Dettaglio tecnico: " & ex.Message, "ObveVik", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Closes the form without changing any grid rows already filled.
    ''' </summary>
    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

End Class
