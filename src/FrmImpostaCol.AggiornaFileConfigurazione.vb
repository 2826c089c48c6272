' Writes one show/hide tick from the column-settings grid back to the configuration it was read
' from. The form named in FormChiamante picks the route: the visible caption becomes a vis_ key
' through one of two dictionaries, or through a caption-by-caption Select for the article list,
' and document forms then choose a per-document writer by intIDTipoDOc. Captions must match the
' text the row builders put in col_NomeColonna character for character, because an unmatched
' caption is ignored without notice. FormChiamante and intIDTipoDOc must still hold the values
' they had when the grid was filled.
Partial Public Class FrmImpostaCol
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chiave di configurazione (vis_...) di ogni etichetta mostrata nelle righe dei documenti; le
    ''' costruttrici delle righe leggono queste stesse chiavi.
    ''' </summary>
    Private Shared ReadOnly ChiaviColonneDocumento As New Dictionary(Of String, String) From {
        {"Codice Art.", "vis_CodArticolo"},
        {"Categoria", "vis_categoria"},
        {"Num. Colli", "vis_NumColli"},
        {"Aliq. IVA", "vis_AliquotaIVA"},
        {"Listino", "vis_ModListino"},
        {"% Sconto 1", "vis_Sconto1"},
        {"% Sconto 2", "vis_Sconto2"},
        {"% Sconto 3", "vis_Sconto3"},
        {"Storico Prezzi", "vis_StoricoPrezzi"},
        {"Storico Sconti", "vis_StoricoSconti"},
        {"CentroDiCosto", "vis_CentroDiCosto"},
        {"Tot. Imponibile", "vis_TotaleImponibile"},
        {"Tot. Imposta", "vis_TotaleImposta"},
        {"Prezzo Acquisto", "vis_prezzoAcquisto"},
        {"Magazzino", "vis_Magazzino"},
        {"Movimenta Magazzino", "vis_ScaricaMagazzino"},
        {"Giacenza", "vis_Giacenza"},
        {"Importo", "vis_Importo"},
        {"Ubicazione Mag.", "vis_colUbicazioneMag"},
        {"% Provvig.", "vis_Provv"},
        {"Taglie e Colori", "vis_TagliaColore"},
        {"Seriale\Lotto", "vis_SerialeLotto"},
        {"Data Scadenza Lotto", "vis_DataScadLotto"},
        {"Data Produzione Lotto", "vis_DataProdLotto"},
        {"Rif. Fornitore Lotti\Seriali", "vis_NomeFornitoreRif"},
        {"Data Ricevuta", "vis_colDataRicevuta"},
        {"Num. Protocollo", "vis_colNumProtocollo"}}

    ''' <summary>
    ''' Chiavi delle righe della ricerca articoli nei documenti (selezionaArt).
    ''' </summary>
    Private Shared ReadOnly ChiaviColonneSelezionaArt As New Dictionary(Of String, String) From {
        {"Codice Art.", "vis_CodiceArticolo"},
        {"Codice Art. Sostituito", "vis_CodiceArtSostituito"},
        {"Codice Multiplo", "vis_CodiceMultiplo"},
        {"Barcode", "vis_barcode"},
        {"Unità di Misura", "vis_UM"},
        {"Prz. Costruttore", "vis_PrezzoFornitore"},
        {"Prz. Costruttore Ivato", "vis_PrezzoFornitoreIvato"},
        {"Prz. Listino", "vis_PrezzoListino"},
        {"Prz. Listino Ivato", "vis_PrezzoListinoIvato"},
        {"%Sc.1 Forn", "vis_col_ScForn1"},
        {"%Sc.2 Forn", "vis_col_ScForn2"},
        {"%Sc.3 Forn", "vis_col_ScForn3"},
        {"Prz.Acq.Scontato", "vis_col_PrzAcqScontato"},
        {"Prz.Acq.Scontato Ivato", "vis_col_PrzAcqScontatoIvato"},
        {"Costo Medio", "vis_CostoMedio"},
        {"Qtà Minima", "vis_qtaminima"},
        {"Qtà Disponibile", "vis_QtàDisponibile"},
        {"Ultimo Fornitore", "vis_UltimoFornitore"}}

    ''' <summary>
    ''' Salva la spunta di una riga (bitMostra) nella configurazione da cui la riga è stata letta:
    ''' l'etichetta visibile (strEtichetta, es. "Codice Art.") dà la chiave, FormChiamante e
    ''' intIDTipoDOc danno il file, come nella Load. Un'etichetta sconosciuta non salva nulla.
    ''' </summary>
    Public Sub AggiornaFileCOnfigurazione(ByVal bitMostra As Boolean, ByVal strEtichetta As String)
        ' Checked before any lookup because Dictionary.TryGetValue throws on a Nothing key, for
        ' example when a caption cell is empty.
        If strEtichetta Is Nothing Then Exit Sub

        ' A FormChiamante value not listed here saves nothing.
        Select Case FormChiamante
            Case "Elenco_Articoli"
                AggiornaColonnaElencoArticoli(strEtichetta, bitMostra)

            Case "selezionaArt"
                Dim chiaveArt As String = Nothing
                ' The same caption maps to a different key here than in documents ("Codice Art."
                ' gives vis_CodiceArticolo, not vis_CodArticolo), so the two maps cannot be
                ' merged.
                If ChiaviColonneSelezionaArt.TryGetValue(strEtichetta, chiaveArt) Then
                    _Agg_MostraColonna(chiaveArt, "selezionaArt", bitMostra)
                End If

            ' All these forms share one caption map; the target file depends only on the document
            ' type.
            Case "Form_Documenti", "Form_FattCaricoMagazzino", "Form_Impostazioni", "VBTouch_Screen", "FormSkIntervento", "Form_DDTFornitori"
                Dim chiave As String = Nothing
                If Not ChiaviColonneDocumento.TryGetValue(strEtichetta, chiave) Then Exit Sub

                ' For example, type 2 with "% Sconto 1" calls
                ' _Agg_MostraColInFattureV("vis_Sconto1", bitMostra). Types with no Case here,
                ' such as 3 or 13, save nothing.
                Select Case intIDTipoDOc
                    Case 1
                        _Agg_MostraColInDDT(chiave, bitMostra)
                    Case 2
                        _Agg_MostraColInFattureV(chiave, bitMostra)
                    Case 4
                        _Agg_MostraColInOrdineAcq(chiave, bitMostra)
                    Case 5
                        _Agg_MostraColInOrdineV(chiave, bitMostra)
                    Case 6
                        _Agg_MostraColInPrev(chiave, bitMostra)
                    Case 7
                        _Agg_MostraColInFattProforma(chiave, bitMostra)
                    Case 8
                        _Agg_MostraColInVBanco(chiave, bitMostra)
                    Case 9
                        _Agg_MostraColInRicFIscale(chiave, bitMostra)
                    ' Types 10 and 11 share one writer.
                    Case 10, 11
                        Mod_CreaFileCfgRegFattCarico._Agg_MostraColInFattAcq(chiave, bitMostra)
                    Case 12
                        Mod_CreaFileCfgNC._Agg_MostraColInFattureNC(chiave, bitMostra)
                    Case 14
                        _Agg_MostraColInDDTResoAFornitore(chiave, bitMostra)
                    Case 15
                        ' Types 15 and 17 go through the generic writer, with the type number as
                        ' text in the place where selezionaArt passes its own name.
                        _Agg_MostraColonna(chiave, "15", bitMostra)
                    Case 16
                        Mod_CreaFileCfgSkIntervento._Agg_MostraColInSKInterv(chiave, bitMostra)
                    Case 17
                        _Agg_MostraColonna(chiave, "17", bitMostra)
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Le righe dell'elenco articoli hanno ciascuna il proprio parametro in ConfigGenerale.xml.
    ''' </summary>
    Private Sub AggiornaColonnaElencoArticoli(ByVal strEtichetta As String, ByVal bitMostra As Boolean)
        ' These captions ("Qtà Dispon.", "% Sconto 1 Fornitore") differ from the document ones and
        ' must match ImpostaRighe_FormElencoArticoli exactly.
        Select Case strEtichetta
            Case "ID Articoli" : _Agg_MostraIDArticoloInEA(bitMostra)
            Case "Codice Art. Sostituito" : _Agg_MostraCodiceArtSostituitoInEA(bitMostra)
            Case "Codice Multiplo" : _Agg_MostraCodiceMultiploInEA(bitMostra)
            Case "Barcode" : _Agg_MostraBarcodeInEA(bitMostra)
            Case "Categoria" : _Agg_MostracategoriaInEA(bitMostra)
            ' "Listino" is stored through the supplier-price setter, the same pairing the row
            ' builder uses when it reads this flag.
            Case "Listino" : _Agg_MostraPrezzoFornitoreInEA(bitMostra)
            Case "% Sconto 1 Fornitore" : _Agg_MostraScontoForn1InEA(bitMostra)
            Case "% Sconto 2 Fornitore" : _Agg_MostraScontoForn2InEA(bitMostra)
            Case "% Sconto 3 Fornitore" : _Agg_MostraScontoForn3InEA(bitMostra)
            Case "Prz.Acq.Scontato" : _Agg_MostraPrzAcqScontatoInEA(bitMostra)
            Case "Costo Medio" : _Agg_MostraCostoMedioInEA(bitMostra)
            Case "Qtà Dispon." : _Agg_MostraQtàDisponibileInEA(bitMostra)
            Case "Qtà Minima" : _Agg_MostraQtàMinimaInEA(bitMostra)
            Case "Ultimo Fornitore" : _Agg_MostraUltimoFornitoreInEA(bitMostra)
        End Select
    End Sub

End Class
