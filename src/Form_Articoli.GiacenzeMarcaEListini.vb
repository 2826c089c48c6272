#Region "Imports"

Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Drawing.Bitmap
Imports System.Drawing.Imaging
Imports System.Net.Mail
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
#End Region


Partial Public Class Form_Articoli
    Inherits System.Windows.Forms.Form

#Region "Lettura QtaImpegnata, TotGiacenza, RicavoImpegnato"

    ''' <summary>
    ''' Fills the form-level fields that RunWorkerCompleted later copies into the controls. It never
    ''' touches a label itself, so any value meant for display must be assigned here first. It reads
    ''' the article ID from txtIDArticolo and the warehouse from _intIDMagazzino, which
    ''' cmbMagAssociato_SelectionChangeCommitted sets.
    ''' </summary>
    Private Sub BackgroundWorker_CaricoMag_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker_CaricoMag.DoWork


        ' The six movement totals are reset before the loop below adds into them. Without the
        ' reset, running the worker again for another article would add its movements on top of
        ' the previous article's sums.
        _valQtaCaricataAcquistata = 0
        _valImpTotVenduto = 0
        _valImpTotVendutoIvato = 0
        _valQtaScaricataVenduta = 0
        _valImpTotAcquistato = 0
        _valImpTotAcquistatoIvato = 0

        Dim strSQL_Mag As String
        Dim strCriterio_se_selMag As String = Nothing

        Dim dscontiacq As DataSet
        Dim dscontiven As DataSet

        ' With an empty article ID nothing is queried. The six totals stay at zero, but stock,
        ' dates and account fields keep whatever the last run left in them.
        If VerificaLunghezzaNulla.Len2(txtIDArticolo.Text) <> 0 Then
            intIDArticolo = Convert.ToInt32(txtIDArticolo.Text)

            ' Every SQL_ helper gets the article and the selected warehouse. When no warehouse is
            ' chosen, _intIDMagazzino holds Nothing, which is 0 for an Integer.
            _TotResoAFornitore = SQL_SommaTotResoAlFornitore(intIDArticolo, _intIDMagazzino)
            _TotResoDalCLiente = SQL_SommaTotResoDalCliente(intIDArticolo, _intIDMagazzino)

            _TotGiacenza = SQL_RicavaGiacenzaArticolo(intIDArticolo, _intIDMagazzino)

            ' The same helper is called twice and differs only in its last argument. The result
            ' for 4 becomes _TotOrdinata and the result for 5 becomes _TotImpegnata, both as
            ' Single.
            _TotOrdinata = Convert.ToSingle(SQL_RicavaQtàimpegnata_ordinata(intIDArticolo, _intIDMagazzino, 4))
            _TotImpegnata = Convert.ToSingle(SQL_RicavaQtàimpegnata_ordinata(intIDArticolo, _intIDMagazzino, 5))

            _valPrezzoMedioAcq = Convert.ToSingle(SQL_RicavaPrzMedioAcquisto(intIDArticolo, _intIDMagazzino))
            _valPrezzoUltimo = Convert.ToSingle(SQL_RicavaUltimoPrzAcquisto(intIDArticolo, _intIDMagazzino, Nothing))

            ' strCodMov_Carico is left as Nothing and passed unchanged to all three date lookups.
            Dim strCodMov_Carico As String = Nothing

            ' The three dates are stored here and later assigned directly to label text, with no
            ' formatting of their own.
            _dteDataPrimoCarico = SQL_RicavaDataPrimoCarico(intIDArticolo, _intIDMagazzino, strCodMov_Carico)
            _dteDataUltimoCarico = SQL_RicavaDataUltimoCarico(intIDArticolo, _intIDMagazzino, strCodMov_Carico)
            _dteDataUltimoScarico = SQL_RicavaDataUltimoScarico(intIDArticolo, _intIDMagazzino, strCodMov_Carico)


            ' Each pass overwrites the same three fields, so when several rows come back the last
            ' one wins. With no rows, the purchase-account fields keep the values of the previous
            ' run.
            dscontiacq = MosSQL_tabelle.DS_Tab_TipoConto(_intIDContoAcq, Nothing)
            For row = 0 To dscontiacq.Tables(0).Rows.Count - 1
                _CodContropartitaAcq = CStr(dscontiacq.Tables(0).Rows(row)("CodContropartita"))
                _TipologiaAcq = CStr(dscontiacq.Tables(0).Rows(row)("Tipologia"))
                _strDescrizioneContoAcq = CStr(dscontiacq.Tables(0).Rows(row)("Descrizione"))
            Next

            ' Same pattern for the sales account, keyed by _intIDContoVend.
            dscontiven = MosSQL_tabelle.DS_Tab_TipoConto(_intIDContoVend, Nothing)
            For row = 0 To dscontiven.Tables(0).Rows.Count - 1
                _CodContropartitaVen = CStr(dscontiven.Tables(0).Rows(row)("CodContropartita"))
                _TipologiaVen = CStr(dscontiven.Tables(0).Rows(row)("Tipologia"))
                _strDescrizioneContoV = CStr(dscontiven.Tables(0).Rows(row)("Descrizione"))
            Next

            'MOVIMENTAZIONE ARTICOLI: recupero i seguenti valori
            'qta caricata e acquistata
            'qta scaricata e Venduta
            'totali valore importo merce acquistata
            'totali valore importo merce venduta
            If _intIDMagazzino <> Nothing Then
                ' The warehouse filter is appended only when a warehouse is selected; otherwise
                ' movements of every warehouse are summed. For example, article 12 in warehouse 3
                ' gives "WHERE IDArticolo = '12' AND IDMagazzino = '3'".
                strCriterio_se_selMag = " AND IDMagazzino = '" & _intIDMagazzino & "'"
            End If
            ' Both IDs are concatenated into the query text inside quotes.
            strSQL_Mag = "SELECT * FROM MovimentazioneArticoli " & _
                     " WHERE IDArticolo = '" & intIDArticolo & "'" & _
                     strCriterio_se_selMag

            Dim dsMovimenti = New DataSet
            dsMovimenti = cl._DataSet(strSQL_Mag, "MovimentazioneArticoli")

            Dim TipologiaConto As String
            Dim intTipoMov As String

            ' Each movement row is classified by the pair of TipologiaConto and TipoMovimento. A
            ' row whose pair matches none of the four branches adds nothing to any total.
            For R = 0 To dsMovimenti.Tables(0).Rows.Count - 1
                TipologiaConto = dsMovimenti.Tables(0).Rows(R)("TipologiaConto").ToString
                intTipoMov = dsMovimenti.Tables(0).Rows(R)("TipoMovimento").ToString
                'TOTALI DI MERCE CARICATA/ACQUISTATA
                If (TipologiaConto = "Costo" And intTipoMov = "CARICO") Or
                   (TipologiaConto = "Attività" And intTipoMov = "CARICO") Then
                    ' A CARICO on a Costo or Attività account adds its Caricato quantity to the
                    ' loaded total and its amounts to the purchased totals.
                    _valQtaCaricataAcquistata += dsMovimenti.Tables(0).Rows(R)("Caricato")
                    _valImpTotAcquistato += dsMovimenti.Tables(0).Rows(R)("ImportoTotale")
                    _valImpTotAcquistatoIvato += dsMovimenti.Tables(0).Rows(R)("ImportoTotIvato")

                ElseIf (TipologiaConto = "Ricavo" And intTipoMov = "SCARICO") Or
                       (TipologiaConto = "Attività" And intTipoMov = "SCARICO") Then
                    'TOTALI DI MERCE SCARICATA/VENDUTA
                    _valQtaScaricataVenduta += dsMovimenti.Tables(0).Rows(R)("Scaricato")
                    ' A SCARICO on a Ricavo or Attività account adds its amounts to the sold
                    ' totals.
                    _valImpTotVenduto += dsMovimenti.Tables(0).Rows(R)("ImportoTotale")
                    _valImpTotVendutoIvato += dsMovimenti.Tables(0).Rows(R)("ImportoTotIvato")
                ElseIf (TipologiaConto = "Costo" And intTipoMov = "SCARICO") Or
                       (TipologiaConto = "Passività" And intTipoMov = "SCARICO") Then
                    'STORICO PASSIVITA'
                    _valQtaScaricataVenduta += dsMovimenti.Tables(0).Rows(R)("Scaricato")
                    ' In this branch the quantity goes to the unloaded/sold total while the
                    ' amounts go to the purchased totals. For example, a Costo SCARICO with
                    ' Scaricato 2 and ImportoTotale 50 raises _valQtaScaricataVenduta by 2 and
                    ' _valImpTotAcquistato by 50.
                    _valImpTotAcquistato += dsMovimenti.Tables(0).Rows(R)("ImportoTotale")
                    _valImpTotAcquistatoIvato += dsMovimenti.Tables(0).Rows(R)("ImportoTotIvato")

                ElseIf (TipologiaConto = "Ricavo" And intTipoMov = "CARICO") Or
                    (TipologiaConto = "Passività" And intTipoMov = "CARICO") Then
                    'STORICO RICAVI
                    _valQtaCaricataAcquistata += dsMovimenti.Tables(0).Rows(R)("Caricato")
                    ' The mirror case: the quantity counts as loaded, but the amounts are added to
                    ' the sold totals.
                    _valImpTotVenduto += dsMovimenti.Tables(0).Rows(R)("ImportoTotale")
                    _valImpTotVendutoIvato += dsMovimenti.Tables(0).Rows(R)("ImportoTotIvato")

                End If
            Next

        End If

    End Sub

    ''' <summary>
    ''' Runs after DoWork and moves its results into the controls. Quantities are formatted with
    ''' SQL_intNumDecQta decimals, and prices use the pattern RicavaFormattazioneNumeri builds from
    ''' SQL_intNumDecPrz and _TipoValuta.
    ''' </summary>
    Private Sub BackgroundWorker_CaricoMag_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker_CaricoMag.RunWorkerCompleted

        lblQtaCaricataAcquistata_Art.Text = FormatNumber(_valQtaCaricataAcquistata, SQL_intNumDecQta)
        lblQtaScaricataVenduta_Art.Text = FormatNumber(_valQtaScaricataVenduta, SQL_intNumDecQta)
        txtQtàDisponibile.Text = FormatNumber(_TotGiacenza, SQL_intNumDecQta)
        txtQtàOrdinata.Text = FormatNumber(_TotOrdinata, SQL_intNumDecQta)
        txtQtàImpegnata.Text = FormatNumber(_TotImpegnata, SQL_intNumDecQta)

        lblTotResoAlFornitore.Text = FormatNumber(_TotResoAFornitore, SQL_intNumDecQta)
        lblTotResoDalCliente.Text = FormatNumber(_TotResoDalCLiente, SQL_intNumDecQta)

        lblCostoMedio.Text = Format(_valPrezzoMedioAcq, RicavaFormattazioneNumeri(SQL_intNumDecPrz, _TipoValuta))
        lblCostoUltimo.Text = Format(_valPrezzoUltimo, RicavaFormattazioneNumeri(SQL_intNumDecPrz, _TipoValuta))

        ' The date fields are assigned as they are, converted implicitly to text.
        lblDataPrimoCarico.Text = _dteDataPrimoCarico
        lblDataUltimoCarico.Text = _dteDataUltimoCarico
        lblDataUltimoScarico.Text = _dteDataUltimoScarico

        'CONTO ACQUISTO
        txtIDcontoAcq.Text = _intIDContoAcq
        txtCodContropartitaAcq.Text = _CodContropartitaAcq 'ricavo il conto acq dal conto associato all'articolo
        txtTipologiaAcq.Text = _TipologiaAcq
        txtContoAcq.Text = _strDescrizioneContoAcq

        'CONTO VENDITA
        txtIDContoVendita.Text = _intIDContoVend
        txtCodContropartitaVend.Text = _CodContropartitaVen
        txtTipologiaVend.Text = _TipologiaVen
        txtContoVendita.Text = _strDescrizioneContoV

    End Sub

    ''' <summary>
    ''' Turns the committed combo choice into _intIDMagazzino and then refreshes the locations
    ''' through FiltraUbicazione. It does not restart the totals worker, so the displayed totals
    ''' keep the warehouse they were computed for.
    ''' </summary>
    Private Sub cmbMagAssociato_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbMagAssociato.SelectionChangeCommitted

        Dim intIDmagazzino_sel As Integer

        ' An empty combo text and the entry at index 0 both end up as "no warehouse". So picking
        ' the first list entry clears the warehouse filter that DoWork applies.
        If VerificaLunghezzaNulla.Len2(cmbMagAssociato.Text) = 0 Then
            intIDmagazzino_sel = 0
        Else
            ' The index only decides whether a warehouse is chosen. The ID itself comes from
            ' SQL_RicavaIDMagazzino, looked up by the trimmed displayed name.
            intIDmagazzino_sel = CInt(cmbMagAssociato.SelectedIndex)
        End If

        If intIDmagazzino_sel <> 0 Then
            _intIDMagazzino = SQL_RicavaIDMagazzino(Trim(cmbMagAssociato.Text))
        Else
            ' Nothing on an Integer is 0, which DoWork's "<> Nothing" test reads as no warehouse
            ' selected.
            _intIDMagazzino = Nothing
        End If

        FiltraUbicazione(intIDArticolo)

    End Sub

#End Region

#Region "Gestione Tabella Marca Articolo"
    ''' <summary>
    ''' Opens the brand dialog modally. intElementoSel is reset first, so only a value set while the
    ''' dialog was open selects a brand afterwards.
    ''' </summary>
    Private Sub BtnMarcaArticolo_Click(sender As Object, e As EventArgs) Handles BtnMarcaArticolo.Click

        Dim MemScelta As String
        intElementoSel = 0
        DlgMarca_Articolo.ShowDialog()

        ' The combo is rebound after the dialog because the brand list may have changed. The typed
        ' text is saved beforehand so it can be restored when the dialog picked nothing.
        MemScelta = cmbMarcaArticolo.Text
        PopolaCmbMarcaArticolo()

        ' For an Integer, "= Nothing" is the same test as "= 0", so both conditions check one
        ' case.
        If intElementoSel = 0 Or intElementoSel = Nothing Then
            If VerificaLunghezzaNulla.Len2(MemScelta) = 0 Then
                cmbMarcaArticolo.Text = Nothing
                Exit Sub
            Else
                cmbMarcaArticolo.Text = MemScelta
            End If
        Else
            ' Selecting by value depends on ValueMember being IDMarcaArticolo, which
            ' PopolaCmbMarcaArticolo sets.
            cmbMarcaArticolo.SelectedValue = intElementoSel
        End If

    End Sub

    ''' <summary>
    ''' Loads every brand from Tab_MarcheArticoli and binds it, showing MarcaArticolo and keeping
    ''' IDMarcaArticolo as the value.
    ''' </summary>
    Sub PopolaCmbMarcaArticolo()
        Dim dsMarcaart As DataSet
        dsMarcaart = cl._DataSet("SELECT IDMarcaArticolo, MarcaArticolo FROM Tab_MarcheArticoli", "Tab_MarcheArticoli")
        cmbMarcaArticolo.DataSource = dsMarcaart.Tables("Tab_MarcheArticoli")
        cmbMarcaArticolo.DisplayMember = "MarcaArticolo"
        cmbMarcaArticolo.ValueMember = "IDMarcaArticolo"
    End Sub

    ''' <summary>
    ''' Highlights the combo while it has focus; LostFocus restores the colour.
    ''' </summary>
    Private Sub cmbMarcaArticolo_GotFocus(sender As Object, e As EventArgs) Handles cmbMarcaArticolo.GotFocus
        YellowColor(cmbMarcaArticolo)
    End Sub
    Private Sub cmbMarcaArticolo_LostFocus(sender As Object, e As EventArgs) Handles cmbMarcaArticolo.LostFocus
        WhiteColor(cmbMarcaArticolo)
    End Sub
#End Region

#Region "Gestione Listini"

    ' True mentre dgListiniPrezzi_CellValueChanged scrive le celle della riga modificata.
    Private ListiniInCalcolo As Boolean

    ' Parametri Passati per la formula inversa
    'intCodIvaListino - PrezzoListino - PrezzoIvato - Percentuale - Ricarico Fisso -  sc1 - sc2 - sc3 - IDPrzBase 
    'e siccome ho il prezzo iva esclusa il parametro DBNull
    Private Sub dgListiniPrezzi_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgListiniPrezzi.CellValueChanged

        ' Keeps the price cells of the edited row consistent. Editing the net price or the
        ' VAT-inclusive price derives the other, and editing the markup or the first discount
        ' rebuilds the price from a base. The handler writes cells of the same row; the event
        ' those writes raise (under Mono even for an equal value) is not handled again.
        If dgListiniPrezzi.Rows.Count = 0 OrElse ListiniInCalcolo Then Exit Sub

        ' The edited position comes from CurrentCell, not from the event arguments, so the row and
        ' column are those of the focused cell.
        Dim PrezzoListinoEsclusoIvaDBNull As DataGridViewCell = dgListiniPrezzi.CurrentCell
        'prezzo base che deriva dai prezzi dagli ultimi 
        'costi di acq dell'articolo nel magazzino selezionato

        'Artcolo: Indice X,Y cella modificata in griglia
        Dim IndxX_Modificato As Integer = PrezzoListinoEsclusoIvaDBNull.ColumnIndex
        Dim IndxY_Modificato As Integer = PrezzoListinoEsclusoIvaDBNull.RowIndex

        'Recupero gli indici delle celle dei Prezzi per farne il controllo 
        Dim Index_Prz4Dec As Integer
        Dim Index_PrezzoNetto As Integer
        Dim Index_PrezzoIvato As Integer
        Dim Index_Percric As Integer
        '-----------
        Dim strFormulaMod As Boolean

        Dim intCodIvaListino As Integer
        Dim PrzAcqbase As Decimal
        Dim intIDPrzBase As Integer

        Dim dec_Prz4Dec As Decimal
        Dim dec_PrzN As Decimal
        Dim dec_PrzL As Decimal

        Dim dec_percR As Decimal
        Dim dec_RicFisso As Decimal

        Dim dec_sc1 As Decimal
        Dim dec_sc2 As Decimal
        Dim dec_sc3 As Decimal

        'Prendo come Id Ip Iva Predefinito nell'articolo quello presente
        'combo del Listino
        intCodIvaListino = Convert.ToInt32(cmbCodiceIVA.SelectedValue)

        If VerificaLunghezzaNulla.Len2(txtIDArticolo.Text) = Nothing Then
            intIDArticolo = Nothing
        Else
            intIDArticolo = Convert.ToInt32(txtIDArticolo.Text)
        End If

        '<MODIFICA> 
        'nel caso di esclusione della riga UltimoAcq dipengo dalla FORMULA
        strFormulaMod = Convert.ToBoolean(dgListiniPrezzi.Item("dgList_PrzBaseSel", IndxY_Modificato).Value)
        ' dgList_PrzBaseSel decides whether the markup is recomputed after a price edit.
        ' dgList_IDPrzBase picks which base price RecuperaPrezzoBaseXIndiceBase returns.
        intIDPrzBase = Convert.ToInt32(dgListiniPrezzi.Item("dgList_IDPrzBase", IndxY_Modificato).Value)

        PrzAcqbase = RecuperaPrezzoBaseXIndiceBase(intIDPrzBase)

        '<MODIFICA> 
        'nel caso di esclusione di riga UltimoAcq dipendo dall'IvaPredefinita dell'articolo
        intCodIvaListino = CInt(dgListiniPrezzi.Item("IDCodIvaListino", IndxY_Modificato).Value)

        'SCORPORO IVA ---------------------------------------------------------------------


        If Not IsDBNull(dgListiniPrezzi.Item("dgList_Prz4Dec", IndxY_Modificato).Value) Then
            ' At this point intCodIvaListino holds the row's IDCodIvaListino, which replaces the
            ' cmbCodiceIVA value read earlier, so VAT is applied per row. A DBNull price cell
            ' becomes 0.
            dec_Prz4Dec = CDec(dgListiniPrezzi.Item("dgList_Prz4Dec", IndxY_Modificato).Value)
        Else
            dec_Prz4Dec = Nothing
        End If

        '<MODIFICA> La modifica del prezzo é diretta nella cella "Prezzo"
        If Not IsDBNull(dgListiniPrezzi.Item("dgList_Prezzo", IndxY_Modificato).Value) Then
            dec_PrzN = CDec(dgListiniPrezzi.Item("dgList_Prezzo", IndxY_Modificato).Value)
        Else
            dec_PrzN = Nothing
        End If

        If Not IsDBNull(dgListiniPrezzi.Item("dgList_PrezzoIvato", IndxY_Modificato).Value) Then
            ' Unlike the two cells above, the VAT-inclusive value is converted to Decimal
            ' implicitly.
            dec_PrzL = dgListiniPrezzi.Item("dgList_PrezzoIvato", IndxY_Modificato).Value
        Else
            dec_PrzL = Nothing
        End If

        ' Each variable holds a different column from the one its name suggests: Index_Prz4Dec is
        ' dgList_Prezzo, Index_PrezzoNetto is dgList_PrezzoIvato, Index_PrezzoIvato is
        ' dgList_percRic, and Index_Percric is dgList_sc1. The Case branches below follow these
        ' columns.
        Index_Prz4Dec = dgListiniPrezzi.Rows(IndxY_Modificato).Cells("dgList_Prezzo").ColumnIndex
        Index_PrezzoNetto = dgListiniPrezzi.Rows(IndxY_Modificato).Cells("dgList_PrezzoIvato").ColumnIndex
        Index_PrezzoIvato = dgListiniPrezzi.Rows(IndxY_Modificato).Cells("dgList_percRic").ColumnIndex
        Index_Percric = dgListiniPrezzi.Rows(IndxY_Modificato).Cells("dgList_sc1").ColumnIndex

        'Disabilito Provisoriamente che la colonna mi aggiorni il Value per non scatenare 
        'Una confusione con lo scorporoIva
        '<MODIFICA> Il Prezzo visualizzato é quello che viene 
        ListiniInCalcolo = True
        dgListiniPrezzi.Columns("dgList_Prz4Dec").DataPropertyName = Nothing
        ' Edits to sc2, sc3, RicFisso or any other column match no Case and change nothing. Every
        ' path then reaches the line that sets DataPropertyName back to "Prezzo".
        Select Case IndxX_Modificato
            Case Index_Prz4Dec
                'Modificato il Prezzo Netto Iva Esclusa
                'Controllo dei Prezzi   Prz5Dec -- Prezzo -- Prezzo Ivato

                'le tre variabili del prezzo sono uguali
                'mento uno scempio all'interno di un immondezzaio

                'Vado a ricavare il prezzo base attraverso la formula inversa
                'inserisco in pasto alla formula tutti i parametri (BISOGNA CONTROLLARE SC1 SC2 SC3)
                'il prezzo che ho modificato proveniente dalla griglia di listini
                'parametri mancanti PrezzoBase che prendo dalla funzione con l'ultimo prezzo di acq 4 decimali preso
                'dalla TabellaStorno in ordine di data non dovrebbero esserci

                'le tre varibili prezzo assumono il nuovo valore prezzo di stampa
                'e le varie posizioni ricercate

                dec_Prz4Dec = dec_PrzN
                ' The typed net price is copied into both net cells, and the VAT-inclusive cell is
                ' recomputed by CalcoloIVA with the row's VAT code.
                dgListiniPrezzi.Item("dgList_Prz4Dec", IndxY_Modificato).Value = CDec(dec_Prz4Dec)
                dgListiniPrezzi.Item("dgList_Prezzo", IndxY_Modificato).Value = CDec(dec_Prz4Dec)
                dgListiniPrezzi.Item("dgList_PrezzoIvato", IndxY_Modificato).Value = CDec(CalcoloIVA(dec_Prz4Dec, intCodIvaListino))

                'aggoirnamento del ricarico se  verificata la condidtione ( quindi se Dipendo da Form.)
                If strFormulaMod = True Then
                    ' The markup is refreshed only when the row depends on the formula. It is
                    ' computed from the new net price against the base price fetched earlier.
                    dgListiniPrezzi.Item("dgList_percRic", IndxY_Modificato).Value = CalcPercRicarico(dec_Prz4Dec, PrzAcqbase)
                End If

            Case Index_PrezzoNetto
                'Modificato il Prezzo Ivato
                Dim PrezzoX_ExclIva As Decimal

                ' The reverse path: scorporoIVA takes VAT out of the typed gross price. The gross
                ' cell is written back with the value the user entered, so only the net cells
                ' change.
                PrezzoX_ExclIva = scorporoIVA(CDec(dec_PrzL), intCodIvaListino)
                dec_Prz4Dec = PrezzoX_ExclIva

                dgListiniPrezzi.Item("dgList_Prz4Dec", IndxY_Modificato).Value = CDec(dec_Prz4Dec)
                dgListiniPrezzi.Item("dgList_Prezzo", IndxY_Modificato).Value = CDec(dec_Prz4Dec)
                dgListiniPrezzi.Item("dgList_PrezzoIvato", IndxY_Modificato).Value = CDec(dec_PrzL) 'IVATO

                'Ricalcolo del Prezzo Base attraverso Formula Inversa 
                'In Modo da Registrare il Ricarico
                'aggoirnamento del ricarico se verificata la condidtione ( quindi se Dipendo da Form.)
                If strFormulaMod = True Then
                    dgListiniPrezzi.Item("dgList_percRic", IndxY_Modificato).Value = CalcPercRicarico(dec_Prz4Dec, PrzAcqbase)
                End If

                '<MODIFICA> E' consentita la modifica diretta della colonna DataGrid "Prezzo Ivato" e conseguente
                'effetto sul "Ricarico" e " Prezzo Ivato"

            Case Index_PrezzoIvato, Index_Percric
                'ad ogni pressione di sc1 - sc2- sc3 - ricarico 
                'Ricarico Fisso (che non sono visibili ma sonopresenti)
                'bisogna assolutamente andare ad impostare il prezzo
                'attraverso la funzione criptata di calcolo

                'bisogna attenzionare il calcolo in "STAMPATO NETTO"
                'e nel caso sia IVA compreso assumo come prezzo da visualizzare
                'il prezzo_listinoIVATO---------------------

                'ALTRIMENTI LO ASSUMO IVA ESCLUSA

                'Gestisco il campo % che é sempre un singolo Text
                'potró avere un solo valore di cui devo verificare che sia diverso 
                'da Nothing o DBNuLL

                'Richiamo all'interno dell'immondezzaio di classematica esistente
                'imprecise e suggerimeni alla ricerca di prendere 4 colpi in testa

                '<MODIFICA> Recupero del prezzo "intero" a partire dalla cella senza arrotondamenti
                If Not IsDBNull(dgListiniPrezzi.Item("dgList_percRic", IndxY_Modificato).Value) Then
                    ' DBNull markup, fixed surcharge and discounts all become 0. The discounts
                    ' pass through Convert.ToSingle before being stored as Decimal, so they carry
                    ' single precision.
                    dec_percR = CDec(dgListiniPrezzi.Item("dgList_percRic", IndxY_Modificato).Value)
                Else
                    dec_percR = Nothing
                End If

                If Not IsDBNull(dgListiniPrezzi.Item("dgList_RicFisso", IndxY_Modificato).Value) Then
                    dec_RicFisso = CDec(dgListiniPrezzi.Item("dgList_RicFisso", IndxY_Modificato).Value)
                Else
                    dec_RicFisso = Nothing
                End If
                'SCONTO 1
                If Not IsDBNull(dgListiniPrezzi.Item("dgList_sc1", IndxY_Modificato).Value) Then
                    dec_sc1 = Convert.ToSingle(dgListiniPrezzi.Item("dgList_sc1", IndxY_Modificato).Value)
                Else
                    dec_sc1 = Nothing
                End If
                'SCONTO 2
                If Not IsDBNull(dgListiniPrezzi.Item("dgList_sc2", IndxY_Modificato).Value) Then
                    dec_sc2 = Convert.ToSingle(dgListiniPrezzi.Item("dgList_sc2", IndxY_Modificato).Value)
                Else
                    dec_sc2 = Nothing
                End If
                'Sconto 3
                If Not IsDBNull(dgListiniPrezzi.Item("dgList_sc3", IndxY_Modificato).Value) Then
                    dec_sc3 = Convert.ToSingle(dgListiniPrezzi.Item("dgList_sc3", IndxY_Modificato).Value)
                Else
                    dec_sc3 = Nothing
                End If

                'Assegno il Prezzo Base solo se sto dipendendo da UltimoAcq
                If strFormulaMod = False Then
                    ' When the row does not depend on the formula, the base becomes the row's
                    ' current dgList_Prz4Dec value. The new price is then built on the price
                    ' already shown instead of the purchase base.
                    PrzAcqbase = CDec(dgListiniPrezzi.Item("dgList_Prz4Dec", IndxY_Modificato).Value)
                End If

                ' CalcolaListinoPrezzi combines the base with the markup, the three discounts and
                ' the fixed surcharge. Its result fills both net cells, and the gross cell is
                ' derived from it through CalcoloIVA.
                dec_Prz4Dec = CalcolaListinoPrezzi(PrzAcqbase, dec_percR, dec_sc1, dec_sc2, dec_sc3, dec_RicFisso)

                'ATTUALMENTE NON C'É ARROTONDAMENTO

                dgListiniPrezzi.Item("dgList_Prz4Dec", IndxY_Modificato).Value = CDec(dec_Prz4Dec)
                dgListiniPrezzi.Item("dgList_Prezzo", IndxY_Modificato).Value = CDec(dec_Prz4Dec)
                dgListiniPrezzi.Item("dgList_PrezzoIvato", IndxY_Modificato).Value = CDec(CalcoloIVA(dec_Prz4Dec, intCodIvaListino))

        End Select

        'Ripristino la Visiualizzazione
        'in altre circostnaze diverse dalle Celle Prezzi
        'riassegnare il valore
        dgListiniPrezzi.Columns("dgList_Prz4Dec").DataPropertyName = "Prezzo"
        ListiniInCalcolo = False

    End Sub 'dgListiniPrezzi_CellValueChanged


    '---------------------------------------------------------------------------
    Private Sub btnRigeneraListini_Click(sender As Object, e As EventArgs) Handles btnRigeneraListini.Click
        ' Builds price lists only for an article that has none yet. Any exception ends the handler
        ' without a message, and the button then stays visible.
        Try
            Dim intCodIvaListino As Integer
            Dim intIDArticolo As Integer
            Dim dec_PrzAcq4dec As Decimal
            '--------
            Dim IntRighe As Integer

            'Parto Selezionando Codice Iva predefinito
            'presente in ComboIva(Int)
            intCodIvaListino = Convert.ToInt32(cmbCodiceIVA.SelectedValue)

            'Prendiamo coem riferimetn Lidart
            'inoltre in caso il campo prezzo Acq Base sia valorizzato devo 
            'assumerlo come prezzo base preimpostando per ogni codice di iva
            'inizializza listini in Datagrid
            'per poi richiamare la funzione con la ricerca da DB

            intIDArticolo = Convert.ToInt32(Trim(txtIDArticolo.Text))

            ' An ID of 0 stops here. Empty or non-numeric text fails in the conversion above and
            ' ends in the Catch.
            If intIDArticolo = 0 Then Exit Sub

            'verifica sulla rigenerazione
            IntRighe = cl._sqlScalar_int(String.Format("SELECT  COUNT(ID) AS CONTA FROM TabListiniPrezzi " & _
                                     "WHERE (IDArticolo = '{0}') ", intIDArticolo), Nothing)


            'se incontro dei listini x 'articolo esco dalla procedura
            If IntRighe > 0 Then
                Exit Sub
            End If

            ' Reaching this point means TabListiniPrezzi holds no row for the article. An empty
            ' txtPrzAcq4Dec gives a base price of 0.
            If VerificaLunghezzaNulla.Len2(txtPrzAcq4Dec.Text) = 0 Then
                dec_PrzAcq4dec = Nothing
            Else
                dec_PrzAcq4dec = CDec(txtPrzAcq4Dec.Text)
            End If

            ' The order matters: the grid is first filled from the base price,
            ' RegistraPrezziListino then stores it with the combo's VAT code, and finally the grid
            ' is reloaded from the database.
            InizializzaListiniInDatagrd(0, Nothing, dec_PrzAcq4dec, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
            RegistraPrezziListino(intIDArticolo, intCodIvaListino)
            PopoladgListiniPrezzi(intIDArticolo)

            ' The article now has lists, so a second click would leave at the count check; the
            ' button is hidden instead.
            btnRigeneraListini.Visible = False

        Catch ex As Exception
        End Try
    End Sub 'btnRigeneraListini_Click

#End Region

#Region "Gestione Costofornitori"
    'OPZIONI 
    Private Sub opzAdOggi_Click(sender As Object, e As EventArgs) Handles opzAdOggi.Click
        ' The clicked option is not passed along; each option calls FiltraIn_dgCostiFornitori the
        ' same way.
        FiltraIn_dgCostiFornitori()
    End Sub
    Private Sub opzMeseCorrente_Click(sender As Object, e As EventArgs) Handles opzMeseCorrente.Click
        FiltraIn_dgCostiFornitori()
    End Sub
    Private Sub opzDate_Click(sender As Object, e As EventArgs) Handles opzDate.Click
        ' After the date dialog closes, the filter is skipped only when both DataInizio and
        ' DataFine are Nothing, so a single bound still triggers filtering.
        FiltraIntervalloDate.ShowDialog()
        If DataInizio = Nothing And DataFine = Nothing Then
            Exit Sub
        Else
            FiltraIn_dgCostiFornitori()
        End If
    End Sub

    'LOSTFOCUS e GOTFOCUS
    Private Sub cmbFornitore_GotFocus(sender As Object, e As EventArgs) Handles cmbFornitore.GotFocus
        ' Highlights the supplier combo while it has focus; LostFocus restores the colour.
        YellowColor(cmbFornitore)
    End Sub
    Private Sub cmbFornitore_LostFocus(sender As Object, e As EventArgs) Handles cmbFornitore.LostFocus
        WhiteColor(cmbFornitore)
    End Sub

    'Filtraggio x Ricerca nella ComboBox
    Private Sub cmbFornitore_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbFornitore.SelectionChangeCommitted
        Try
            ' While AttivaFiltroInCmb is 0, committing a selection does not refilter. Exceptions
            ' raised by the filter are ignored without notice.
            If AttivaFiltroInCmb = 0 Then Exit Sub
            FiltraIn_dgCostiFornitori()

        Catch ex As Exception
        End Try
    End Sub
    Private Sub cmbFornitore_TextChanged(sender As Object, e As EventArgs) Handles cmbFornitore.TextChanged
        Try
            ' The same gate applies to typing. When the gate is open, every change of the combo
            ' text reruns the supplier cost filter.
            If AttivaFiltroInCmb = 0 Then Exit Sub
            FiltraIn_dgCostiFornitori()
        Catch ex As Exception
        End Try
    End Sub
#End Region

End Class
