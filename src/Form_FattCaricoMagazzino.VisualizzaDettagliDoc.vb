Partial Public Class Form_FattCaricoMagazzino
    Inherits System.Windows.Forms.Form

#Region "Dichiara Variabili"


    ' --- VARIABILI PER DATAGRID CON I DETTAGLI DEI DOCUMENTI---

#End Region

    ''' <summary>
    ''' Returns the ledger account for a payment method: bank methods use the account of the bank in
    ''' txtIDBancaNs, or the default bank account when that box is empty or holds 0; cash methods
    ''' use the default cash account; any other or empty AccreditoIn gives 0.
    ''' </summary>
    Private Function IDContoPerModalitàPag(intModPag As Integer) As Integer
        Try 'accredito in Contanti=Cassa; Bancomat oppure Bonifico = Banca
            ' The AccreditoIn text of the method picks the branch; only the exact values "Banca"
            ' and "Cassa" lead to an account.
            Select Case VariabiliGlobali.cl.sqlScalar_str("SELECT AccreditoIn FROM TabModalitaPagamento WHERE IDModPagamento = " & intModPag)
                Case "Banca"
                    Dim intIDBanca As Integer
                    ' An empty box is turned into 0 before conversion, so e.g. txtIDBancaNs = ""
                    ' gives intIDBanca = 0 and the default bank account below.
                    If VerificaLunghezzaNulla.Len2(txtIDBancaNs.Text) <> 0 Then
                        intIDBanca = Mod_SqlDataHelper.DbInteger(txtIDBancaNs.Text)
                    Else
                        intIDBanca = 0
                    End If
                    If intIDBanca <> 0 Then
                        ' Account linked to the chosen bank in TabBanche.
                        Return VariabiliGlobali.cl._sqlScalar_int(String.Format("SELECT IDConto FROM TabBanche WHERE IDBanca = {0}", intIDBanca), Nothing)
                    Else
                        Return VariabiliGlobali.cl.idContoBancaPredefinito()
                    End If
                Case "Cassa"
                    Return VariabiliGlobali.cl.idContoCassaPredefinito()
                Case Else 'Se vuoto
                    ' No credit destination configured, so no account.
                    Return 0
            End Select
        Catch ex As Exception
            ' Any failure, whether in the lookup or in converting the bank ID, is shown as a
            ' warning and reported as 0, the same value as a method with no destination.
            MessageBox.Show(ex.Message, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Reads every detail row of document intIDDoc and appends one grid row per record with prices,
    ''' IVA, discounts, totals, warehouse, lot, size/colour, location and stock, then sets the total
    ''' quantity label and recalculates payments. Rows are added after any already in the grid; the
    ''' grid is not cleared here.
    ''' </summary>
    Public Sub SQLvisDettDocCaricato(intIDDoc As Integer)
        '158 - DETT_CommFattoriaRichieste in Form_FatturaClienti

        ' possibili tipi di documento:  17=fattura pro-forma, 21=Fattura MAGAZZINO carico merce da fatt.acquisto
        ' 22 = Buono Carico Magazzino senza fatt.acquisto. in contabilita immette il ritiro personale.

        Dim nRiga As Integer = 0

        'dichiaro variabili per  RIGA dettaglio doc.
        Dim intIDRiga As Integer
        Dim strNumDoc As String
        Dim strCodArticolo As String
        Dim strcategoria As String
        Dim strDescrizione As String
        Dim strUnitàM As String
        Dim intIDCodIva As Integer
        Dim sngAliquotaIVA As Single
        Dim sngQuantità As Single
        Dim sngQtaConsegnata As Single?
        Dim sngQtaDaConsegnare As Single?
        Dim PrzUnitario As Decimal
        Dim sngSconto1 As Single
        Dim sngSconto2 As Single
        Dim sngSconto3 As Single
        Dim TotaleImponibile As Decimal
        Dim TotaleImposta As Decimal
        Dim IDMagazzino As Integer
        Dim bitCarica As Boolean
        Dim intIDTipologiaArt As Integer
        Dim strSerialeLotto As String
        Dim SerialeLotto_Scadenza As Date?
        Dim SerialeLotto_DataProdLotto As Date?
        Dim intIDCategoria As Integer 'idcatg. macro
        Dim intIDTipoConto As Integer
        Dim intIDDocIncluso As Integer
        Dim intIDTipoDocIncluso As Integer
        Dim intIDTaglia As Integer
        Dim intIDColore As Integer
        Dim strTaglia As String
        Dim strColore As String
        Dim intIDCentroDiCosto As Integer
        ' Running total of quantities across the loaded rows, shown in lblTotQta at the end.
        Dim sngtotQtaRighe As Single

        ' Every column of each detail row of the document is fetched and read by name below.
        Dim SQLstring = "SELECT * FROM TabDocumenti_Dettaglio WHERE IDDocumento = " & intIDDoc & "ORDER BY IDDocumento"

        ' CloseConnection ties the connection to the reader, so closing the reader also closes the
        ' connection.
        Using SQLreader As SqlClient.SqlDataReader = VariabiliGlobali.cl._command_for_SqlDataReader(SQLstring).ExecuteReader(CommandBehavior.CloseConnection)

        While SQLreader.Read

            intIDRiga = SQLreader("IDRiga")
            ' The parameter is overwritten with the value read from the row, and that value is
            ' what goes into the IDFattura cell.
            If SQLreader("IDDocumento") Is System.DBNull.Value Then intIDDoc = 0 Else intIDDoc = SQLreader("IDDocumento")
            If SQLreader("NumeroDocumento") Is System.DBNull.Value Then strNumDoc = "" Else strNumDoc = SQLreader("NumeroDocumento")
            strCodArticolo = SQLreader("CodiceArticolo").ToString
            If SQLreader("Categoria") Is System.DBNull.Value Then strcategoria = "" Else strcategoria = SQLreader("Categoria")
            strDescrizione = SQLreader("Descrizione").ToString
            If SQLreader("IDarticolo") Is System.DBNull.Value Then intIDArticolo = 0 Else intIDArticolo = SQLreader("IDarticolo")
            strUnitàM = SQLreader("UnitàMisura").ToString
            If SQLreader("IDCodiceIva") Is System.DBNull.Value Then intIDCodIva = 0 Else intIDCodIva = SQLreader("IDCodiceIva")
            ' AliquotaIVA, Quantità, PrezzoUnitario, TotaleImponibile and TotaleImposta are read
            ' without a DBNull test, so they must hold a value in every row.
            sngAliquotaIVA = SQLreader("AliquotaIVA")
            sngQuantità = SQLreader("Quantità")
            ' The two delivery quantities are nullable and are assigned only when the column is
            ' not NULL.
            If SQLreader("QtaConsegnata") IsNot System.DBNull.Value Then sngQtaConsegnata = SQLreader("QtaConsegnata")
            If SQLreader("QtaDaConsegnare") IsNot System.DBNull.Value Then sngQtaDaConsegnare = SQLreader("QtaDaConsegnare")
            PrzUnitario = SQLreader("PrezzoUnitario")
            If SQLreader("Sconto1") Is System.DBNull.Value Then sngSconto1 = 0 Else sngSconto1 = SQLreader("Sconto1")
            If SQLreader("Sconto2") Is System.DBNull.Value Then sngSconto2 = 0 Else sngSconto2 = SQLreader("Sconto2")
            If SQLreader("Sconto3") Is System.DBNull.Value Then sngSconto3 = 0 Else sngSconto3 = SQLreader("Sconto3")
            TotaleImponibile = SQLreader("TotaleImponibile")
            TotaleImposta = SQLreader("TotaleImposta")
            If SQLreader("IDMagazzino") Is System.DBNull.Value Then IDMagazzino = 0 Else IDMagazzino = SQLreader("IDMagazzino")
            ' For document type 21 the flag comes from Scarica; every other type uses Carica. The
            ' grid column is the same in both cases.
            If intTipoDocumento = 21 Then
                bitCarica = SQLreader("Scarica")
            Else
                bitCarica = SQLreader("Carica")
            End If
            If SQLreader("IDTipologiaArticolo") Is System.DBNull.Value Then intIDTipologiaArt = 0 Else intIDTipologiaArt = SQLreader("IDTipologiaArticolo")
            If SQLreader("SerialeLotto") Is System.DBNull.Value Then strSerialeLotto = "" Else strSerialeLotto = SQLreader("SerialeLotto")
            ' An empty expiry stays Nothing, so the grid cell is left blank further down.
            If SQLreader("Scadenza") Is System.DBNull.Value Then SerialeLotto_Scadenza = Nothing Else SerialeLotto_Scadenza = ToNullableDate(ReaderValue(SQLreader, "Scadenza"))
            SerialeLotto_DataProdLotto = ToNullableDate(ReaderValue(SQLreader, "DataProduzioneLotto"))
            If SQLreader("IDCategorie") Is System.DBNull.Value Then intIDCategoria = 0 Else intIDCategoria = SQLreader("IDCategorie")
            If SQLreader("IDTipoConto") Is System.DBNull.Value Then intIDTipoConto = 0 Else intIDTipoConto = SQLreader("IDTipoConto")
            If SQLreader("IDDocIncluso") Is System.DBNull.Value Then intIDDocIncluso = 0 Else intIDDocIncluso = SQLreader("IDDocIncluso")
            If SQLreader("IDTipoDocIncluso") Is System.DBNull.Value Then intIDTipoDocIncluso = 0 Else intIDTipoDocIncluso = SQLreader("IDTipoDocIncluso")
            If SQLreader("IDTaglia") Is System.DBNull.Value Then intIDTaglia = 0 Else intIDTaglia = SQLreader("IDTaglia")
            If SQLreader("IDColore") Is System.DBNull.Value Then intIDColore = 0 Else intIDColore = SQLreader("IDColore")
            strTaglia = SQLreader("Taglia").ToString
            strColore = SQLreader("Colore").ToString
            If SQLreader("IDCentroDicosto") Is System.DBNull.Value Then intIDCentroDiCosto = 0 Else intIDCentroDiCosto = SQLreader("IDCentroDicosto")


            ' Index of the row about to be added: with 3 rows already present, nRiga = 3 and
            ' Rows.Add creates row 3. It is taken again from RowCount on every pass.
            nRiga = dgDettagli.RowCount
            dgDettagli.Rows.Add() 'crea nuova riga

            dgDettagli("IDRiga", nRiga).Value = intIDRiga
            dgDettagli("IDFattura", nRiga).Value = intIDDoc
            dgDettagli(nCol_NumDoc, nRiga).Value = strNumDoc
            dgDettagli(nCol_CodArticolo, nRiga).Value = strCodArticolo
            dgDettagli(nCol_categoria, nRiga).Value = strcategoria
            dgDettagli(nCol_Descrizione, nRiga).Value = strDescrizione
            dgDettagli(nCol_UnitàM, nRiga).Value = strUnitàM

            ' Rows with no article get the disabled edit icon, so only rows tied to an article
            ' show an active in-row edit image.
            If intIDArticolo = 0 Then dgDettagli("col_ModArticolo", nRiga).Value = My.Resources.edita_InRigaDIsabled Else dgDettagli("col_ModArticolo", nRiga).Value = My.Resources.edita_InRiga

            ' Tipologia 99 rows get blank IVA and cost-centre cells. All other rows get a
            ' description or a prompt for IVA, cost centre and account type.
            If Not intIDTipologiaArt = 99 Then 'e attualmente una LINEA COMMENTO
                If intIDCodIva = 0 Then
                    ' No IVA code yet, so the cell asks the user to choose one through the link.
                    dgDettagli(nCol_AliquotaIVA, nRiga).Value = "Selezionare Aliquota  (Apri...)"
                Else
                    dgDettagli(nCol_AliquotaIVA, nRiga).Value = SQL_RicavaDescrIva(intIDCodIva).ToString & "  (Apri...)"
                End If
                dgDettagli(ncol_IDCentroDiCosto, nRiga).Value = intIDCentroDiCosto
                If intIDCentroDiCosto = 0 Then
                    dgDettagli(ncol_CentroDiCosto, nRiga).Value = "Centri di Costo  (Apri...)"
                Else
                    ' Cost-centre description is looked up per row in TabRifCodici and trimmed
                    ' before the "(Apri...)" suffix is added.
                    Dim sqlCentroDiCosto = Trim(VariabiliGlobali.cl.sqlScalar_str("SELECT Descrizione FROM TabRifCodici WHERE ID = " & intIDCentroDiCosto))
                    dgDettagli(ncol_CentroDiCosto, nRiga).Value = sqlCentroDiCosto & "  (Apri...)"
                End If
                dgDettagli(nCol_IDTipoConto, nRiga).Value = intIDTipoConto
                If intIDTipoConto = 0 Then
                    dgDettagli(ncol_TipoConto, nRiga).Value = "Tipo di Conto  (Apri...)"
                Else
                    ' Account-type description is looked up per row in Tab_TipoConto, the same way
                    ' as the cost centre.
                    Dim sqlTipoConto = Trim(VariabiliGlobali.cl.sqlScalar_str("SELECT Descrizione FROM Tab_TipoConto WHERE IDTipoConto = " & intIDTipoConto))
                    dgDettagli(ncol_TipoConto, nRiga).Value = sqlTipoConto & "  (Apri...)"
                End If
            Else
                dgDettagli(nCol_AliquotaIVA, nRiga).Value = ""
                dgDettagli(ncol_CentroDiCosto, nRiga).Value = ""
            End If
            '22-02-2025
            Dim nPrzAcquisto As Decimal
            ' A NULL purchase price becomes 0, so the hidden columns always hold a number.
            If SQLreader("PrezzoAcquisto") Is System.DBNull.Value Then nPrzAcquisto = 0 Else nPrzAcquisto = SQLreader("PrezzoAcquisto")

            '22-02-2025: aggiunto colonna prezzo unitario di acquisto in un foglio 'deposito' non visibile allutente.
            dgDettagli("PrzUnitarioAcquisto", nRiga).Value = nPrzAcquisto
            ' The IVA-inclusive purchase price is computed from the row's IVA code through
            ' CalcoloIVA, like the sale price below.
            dgDettagli("PrzUnitarioAcquistoivato", nRiga).Value = CalcoloIVA(nPrzAcquisto, intIDCodIva)

            dgDettagli(nCol_Quantità, nRiga).Value = sngQuantità
            ' The unit price goes into both the 4-decimal column and the IVA-excluded column; only
            ' the display format set later differs between them.
            dgDettagli(nCol_PrzUnit4dec, nRiga).Value = PrzUnitario
            dgDettagli(ncol_PrzIvaEscl, nRiga).Value = PrzUnitario
            ' The IVA-inclusive unit price is derived from the IVA code, not stored in the detail
            ' row.
            dgDettagli(ncol_PrzIvaIncl, nRiga).Value = CalcoloIVA(PrzUnitario, intIDCodIva)

            dgDettagli(nCol_Sconto1, nRiga).Value = sngSconto1
            dgDettagli(nCol_Sconto2, nRiga).Value = sngSconto2
            dgDettagli(nCol_Sconto3, nRiga).Value = sngSconto3

            dgDettagli(nCol_TotImponibile, nRiga).Value = TotaleImponibile
            dgDettagli(nCol_TotImposta, nRiga).Value = TotaleImposta

            dgDettagli(nCol_IDarticolo, nRiga).Value = intIDArticolo
            dgDettagli(nCol_IDCodIva, nRiga).Value = intIDCodIva
            dgDettagli(nCol_Anno, nRiga).Value = intAnnoDocumento

            dgDettagli(nCol_IDCategorie, nRiga).Value = intIDCategoria

            ' Warehouse text appears only for rows tied to an article; free-text rows get an empty
            ' cell.
            If Not intIDArticolo = 0 Then
                If IDMagazzino = 0 Then
                    dgDettagli(nCol_Magazzino, nRiga).Value = "Magazzino  (Apri...)"
                Else
                    ' Warehouse name from TabMagazzini, trimmed and followed by the "(Apri...)"
                    ' link prompt.
                    Dim sqlMagazzino = Trim(VariabiliGlobali.cl.sqlScalar_str("SELECT Magazzino FROM TabMagazzini WHERE IDMagazzino = " & IDMagazzino))
                    dgDettagli(nCol_Magazzino, nRiga).Value = sqlMagazzino & "  (Apri...)"
                End If
            Else
                dgDettagli(nCol_Magazzino, nRiga).Value = ""
            End If

            dgDettagli(nCol_IDDocIncluso, nRiga).Value = intIDDocIncluso
            dgDettagli(nCol_IDTipoDocIncluso, nRiga).Value = intIDTipoDocIncluso
            dgDettagli(nCol_CaricaMagazzino, nRiga).Value = bitCarica
            dgDettagli(nCol_SerialeLotto, nRiga).Value = strSerialeLotto
            ' CObj makes the If expression Object-typed, so a missing expiry stores Nothing;
            ' without it the result would be Date and an empty value would become the default
            ' date. Only the date part is kept.
            dgDettagli(ncol_DataScadLotto, nRiga).Value = If(SerialeLotto_Scadenza.HasValue, CObj(SerialeLotto_Scadenza.Value.Date), Nothing)
            dgDettagli(nCol_IDTipologiaArt, nRiga).Value = intIDTipologiaArt

            dgDettagli(ncol_IDTaglia, nRiga).Value = intIDTaglia
            dgDettagli(ncol_IDColore, nRiga).Value = intIDColore
            dgDettagli(ncol_Colore, nRiga).Value = strColore
            dgDettagli(ncol_Taglia, nRiga).Value = strTaglia
            dgDettagli(nCol_DataProdLotto, nRiga).Value = If(SerialeLotto_DataProdLotto.HasValue, CObj(SerialeLotto_DataProdLotto.Value.Date), Nothing)

            ' GRIGLIA NASCOSTA
            dgDettagli("colIDMagazzino", nRiga).Value = IDMagazzino
            ' Storage location and current stock are both looked up per row for the pair of
            ' article and warehouse.
            Dim strUbicazione As String = FiltraUbicazione(intIDArticolo, IDMagazzino)
            dgDettagli("colUbicazioneMag", nRiga).Value = strUbicazione

            dgDettagli(ncol_Giacenza, nRiga).Value = SQL_RicavaGiacenzaArticolo(intIDArticolo, IDMagazzino)

            'imposta visualizzazione numero decimali:
            dgDettagli(ncol_PrzIvaEscl, nRiga).Style.Format = "N" & Convert.ToString(SQL_intNumDecPrz)
            dgDettagli(ncol_PrzIvaIncl, nRiga).Style.Format = "N" & Convert.ToString(SQL_intNumDecPrz)
            dgDettagli(nCol_TotImponibile, nRiga).Style.Format = "N" & Convert.ToString(SQL_intNumDecTotDoc)
            ' FormatNumber returns text, so the Importo cell holds a formatted string rather than
            ' a number; any later arithmetic on it has to convert it back.
            dgDettagli(nCol_Importo, nRiga).Value = FormatNumber(TotaleImponibile, SQL_intNumDecTotDoc)

            ' Line total with IVA, built from the stored taxable amount and tax and rounded to the
            ' document-total decimals.
            dgDettagli(ncol_ImportoIvato, nRiga).Value = FormatNumber(CalcImportoTotaleRiga(TotaleImponibile, TotaleImposta), SQL_intNumDecTotDoc)

            If intIDTipoConto <> 0 AndAlso Not IsDBNull(dgDettagli("Quantità", nRiga).Value) Then
                Dim nQta As Decimal = dgDettagli("Quantità", nRiga).Value

            End If

            Dim sngTotQta As Single
            ' Rows of tipologia 5 or 99 add nothing to the total quantity. With rows of quantity 2
            ' (tipologia 1), 3 (tipologia 5) and 1 (tipologia 99), the label shows 2.
            If Not (intIDTipologiaArt = 5) And Not (intIDTipologiaArt = 99) Then
                ' The quantity is read back from the cell just written, which holds sngQuantità.
                sngTotQta = dgDettagli("Quantità", nRiga).Value
            Else
                sngTotQta = 0
            End If

            sngtotQtaRighe = sngtotQtaRighe + sngTotQta

            nRiga = nRiga + 1
        End While
        End Using

        'def visual. Quantità:
        lblTotQta.Text = "Tot. Qtà: " & FormatNumber(sngtotQtaRighe, SQL_intNumDecQta)
        ' Called once, after the loop, when every row is in the grid.
        RicalcolaSaldoPagamenti()
    End Sub
    ''' <summary>
    ''' Routes a chosen article to the right insertion path: serial and lot articles open the
    ''' serial/lot loading form, and all others are inserted as a grid row, either directly or
    ''' through VerificaArticoloInDatagrid.
    ''' </summary>
    Public Sub VerificaTipologiaArt(intIDArt As Integer, intIDMagazzino As Integer, QtaInsArticolo As Single)
        'determina la tipologia (serie, prodotto sfuso etc)
        'importante: false disabilita che in riga viene verificata la presenza dello stesso prodotto, incrementando solo la qtà.

        Dim intIdTipelogia As Integer
        Dim QtaTagliEcolori As Integer

        Dim intrigaDoc As Integer
        Dim DataScadenza As Date? = Nothing
        ' Article ID 0 stops here with an auto-closing message and focus back on the description
        ' box, so no row or form is ever opened for it.
        If intIDArt = 0 Then ' qui richiedo per obbligare l'utente ad associare un prodotto anagrafato.
            MessageBoxAutoClose.Show("Inserire l'Articolo correttamente!", "attenzione")
            txtDescrArticolo.Focus()
            Exit Sub
        End If
        intIdTipelogia = Mod_SqlDataHelper.DbInteger(SQL_RicavaIDTipologiaArticolo(intIDArt)) 'determina la tipologia dell'articolo ( 1=normale, 2=seriale, 3=lotto, 4=etichetta )


        If intIdTipelogia = 2 Then '(qui lo eseguo solo per articoli seriali)
            ' Serial (2) and lot (3) articles follow the same call, which receives the tipologia;
            ' no row is inserted in this method for them.
            AperturaForm.visCaricaSerialiLotto(Me, intIDArt, intIdTipelogia, 10, intIDMagazzino, QtaInsArticolo)
            Exit Sub
        ElseIf intIdTipelogia = 3 Then 'se un lotto di articoli
            AperturaForm.visCaricaSerialiLotto(Me, intIDArt, intIdTipelogia, 10, intIDMagazzino, QtaInsArticolo)
            Exit Sub
        Else
            ' With an empty grid there is nothing to match, so the article is inserted straight
            ' away.
            If dgDettagli.RowCount = 0 Then 'se non ci sono righe
                'INSERISCE ARTICOLO (anche le tagli e colore)
                InserisciArticoloInRiga(QtaInsArticolo, intIDMagazzino, intIDArt, Nothing, Nothing, 0, 0, Nothing, Nothing, 0, "", DataScadenza)
                Exit Sub
            Else 'se cè almeno una riga e l'utente non sta modificando riga doc
                ' Outside in-row editing, verificaIncremQtaNeiDoc decides between
                ' VerificaArticoloInDatagrid and a plain new row.
                If bitmodificaInRiga = False Then
                    If verificaIncremQtaNeiDoc() = True Then
                        VerificaArticoloInDatagrid(intIDArt, QtaInsArticolo, intIDMagazzino)
                    Else
                        InserisciArticoloInRiga(QtaInsArticolo, intIDMagazzino, intIDArt, Nothing, Nothing, 0, 0, Nothing, Nothing, 0, "", DataScadenza)
                    End If
                Else
                    'inserisce senza verificare 
                    InserisciArticoloInRiga(QtaInsArticolo, intIDMagazzino, intIDArt, Nothing, Nothing, 0, 0, Nothing, Nothing, 0, "", DataScadenza)
                End If
            End If
        End If
    End Sub

End Class
