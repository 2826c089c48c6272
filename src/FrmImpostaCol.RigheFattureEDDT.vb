Partial Public Class FrmImpostaCol
    Inherits System.Windows.Forms.Form

#Region "Metodi"

    ''' <summary>
    ''' Builds the rows for the proforma invoice line grid, reading each flag through
    ''' _MostraColInFattProforma with a key string. The order is fixed: eight always-present rows
    ''' (indices 0–7), the optional cost-centre row, eight more fixed rows, then the commission,
    ''' size/colour and lot rows gated by DisabilitaPerSmart, ModuloTaglieEColori and
    ''' _GestLottiSeriali.
    ''' </summary>
    Sub ImpostaRighe_FatturaProforma()

        ' Index of the row being written; in fixed blocks it is incremented before Rows.Add, while
        ' the optional blocks increment after their add, so either way the next row lands on the
        ' next free index.
        Dim RigaCorrente As Integer = 0

        ' The first row is addressed with a literal 0 rather than RigaCorrente; both are 0 here,
        ' and this matches the new row only if dgElenco has no rows yet.
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", 0).Value = "Codice Art."
        ' The key string picks which stored flag the reader returns; the same keys recur in the
        ' invoice and delivery note builders, each passed to that document's own reader.
        dgElenco.Item("col_Abilita", 0).Value = _MostraColInFattProforma("vis_CodArticolo")

        ' After each increment-then-add pair, RigaCorrente equals the index of the row just added,
        ' provided the grid started empty.
        RigaCorrente = RigaCorrente + 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Categoria"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInFattProforma("vis_categoria")

        RigaCorrente = RigaCorrente + 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Aliq. IVA"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInFattProforma("vis_AliquotaIVA")

        RigaCorrente = RigaCorrente + 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Listino"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInFattProforma("vis_ModListino")

        RigaCorrente = RigaCorrente + 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "% Sconto 1"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInFattProforma("vis_Sconto1")

        RigaCorrente = RigaCorrente + 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "% Sconto 2"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInFattProforma("vis_Sconto2")

        RigaCorrente = RigaCorrente + 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "% Sconto 3"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInFattProforma("vis_Sconto3")

        RigaCorrente = RigaCorrente + 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Storico Prezzi"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInFattProforma("vis_StoricoPrezzi")

        ' Worked example: after Storico Prezzi (index 7) this moves RigaCorrente to 8; with cost
        ' centres enabled CentroDiCosto takes row 8 and the inner increment puts Tot. Imponibile
        ' at 9, otherwise Tot. Imponibile takes row 8.
        RigaCorrente = RigaCorrente + 1
        ' The cost-centre flag is queried from TAB_PARAMETRI through cl.sqlScalar_bit on every
        ' call, so each filling costs one database round trip; the row is added only when the
        ' result equals True.
        If cl.sqlScalar_bit("SELECT CentriDiCosto FROM TAB_PARAMETRI") = True Then
            dgElenco.Rows.Add()
            dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "CentroDiCosto"
            dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInFattProforma("vis_CentroDiCosto")
            RigaCorrente = RigaCorrente + 1
        End If

        ' No increment here: RigaCorrente already points at the next free row whether or not the
        ' cost-centre row was added.
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Tot. Imponibile"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInFattProforma("vis_TotaleImponibile")

        RigaCorrente = RigaCorrente + 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Tot. Imposta"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInFattProforma("vis_TotaleImposta")

        RigaCorrente = RigaCorrente + 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Prezzo Acquisto"
        ' The purchase-price flag for proformas comes from the parameterless
        ' _MostraColPrzAcqInFattProforma instead of the key-based reader, so this row's setting is
        ' located through that function rather than through a key.
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColPrzAcqInFattProforma()

        RigaCorrente = RigaCorrente + 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Magazzino"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInFattProforma("vis_Magazzino")

        RigaCorrente = RigaCorrente + 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Movimenta Magazzino"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInFattProforma("vis_ScaricaMagazzino")


        RigaCorrente = RigaCorrente + 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Giacenza"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInFattProforma("vis_Giacenza")

        RigaCorrente = RigaCorrente + 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Storico Sconti"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInFattProforma("vis_StoricoSconti")


        RigaCorrente = RigaCorrente + 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Ubicazione Mag."
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInFattProforma("vis_colUbicazioneMag")

        ' Moves to the next free index before the rows that DisabilitaPerSmart() can hide; when it
        ' returns True the grid ends at Ubicazione Mag.
        RigaCorrente = RigaCorrente + 1
        ' Everything nested below, including the sizes/colours and lots/serials checks, runs only
        ' when DisabilitaPerSmart() is False, so those module flags have no effect on the grid
        ' otherwise.
        If DisabilitaPerSmart() = False Then

            dgElenco.Rows.Add()
            dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "% Provvig."
            dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInFattProforma("vis_Provv")

            ' Advances past the commission row; the optional rows below then increment after their
            ' own add so they stay contiguous whichever of them is present.
            RigaCorrente = RigaCorrente + 1
            ' Only the value 1 of ModuloTaglieEColori adds the size/colour row; any other value
            ' skips it and the lot rows move up by one.
            If ModuloTaglieEColori = 1 Then
                dgElenco.Rows.Add()
                dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Taglie e Colori"
                dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInFattProforma("vis_TagliaColore")
                RigaCorrente = RigaCorrente + 1
            End If

            ' When _GestLottiSeriali() is True four rows are added together; e.g. with cost
            ' centres off and sizes/colours on, % Provvig. sits at 16, Taglie e Colori at 17 and
            ' the lot rows at 18–21.
            If _GestLottiSeriali() = True Then

                dgElenco.Rows.Add()
                dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Seriale\Lotto"
                dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInFattProforma("vis_SerialeLotto")
                RigaCorrente = RigaCorrente + 1

                dgElenco.Rows.Add()
                dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Data Scadenza Lotto"
                dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInFattProforma("vis_DataScadLotto")
                RigaCorrente = RigaCorrente + 1

                dgElenco.Rows.Add()
                dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Data Produzione Lotto"
                dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInFattProforma("vis_DataProdLotto")
                RigaCorrente = RigaCorrente + 1

                dgElenco.Rows.Add()
                dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Rif. Fornitore Lotti\Seriali"
                dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInFattProforma("vis_NomeFornitoreRif")
                ' This final increment leaves RigaCorrente one past the last row and is not read
                ' afterwards.
                RigaCorrente = RigaCorrente + 1
            End If
        End If


    End Sub

    ''' <summary>
    ''' Builds the rows for the sales invoice line grid through _MostraColInFattureV; compared with
    ''' the proforma list it adds Num. Colli after Categoria and Num. Protocollo and Data Ricevuta
    ''' after Ubicazione Mag.
    ''' </summary>
    Sub ImpostaRighe_FattureImm_e_Acc()

        Dim RigaCorrente As Integer = 0

        ' Like the proforma builder, it starts at literal row 0 and so expects dgElenco to be
        ' empty.
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", 0).Value = "Codice Art."
        dgElenco.Item("col_Abilita", 0).Value = _MostraColInFattureV("vis_CodArticolo")

        RigaCorrente = RigaCorrente + 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Categoria"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInFattureV("vis_categoria")

        RigaCorrente = RigaCorrente + 1
        dgElenco.Rows.Add()
        ' Num. Colli shifts every later invoice row one index below its proforma counterpart, so
        ' Storico Prezzi ends at index 8 here.
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Num. Colli"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInFattureV("vis_NumColli")

        RigaCorrente = RigaCorrente + 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Aliq. IVA"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInFattureV("vis_AliquotaIVA")

        RigaCorrente = RigaCorrente + 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Listino"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInFattureV("vis_ModListino")


        RigaCorrente = RigaCorrente + 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "% Sconto 1"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInFattureV("vis_Sconto1")

        RigaCorrente = RigaCorrente + 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "% Sconto 2"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInFattureV("vis_Sconto2")

        RigaCorrente = RigaCorrente + 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "% Sconto 3"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInFattureV("vis_Sconto3")

        RigaCorrente = RigaCorrente + 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Storico Prezzi"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInFattureV("vis_StoricoPrezzi")


        ' The cost-centre row, when enabled, lands at index 9 here, leaving Tot. Imponibile at 9
        ' or 10 depending on the parameter.
        RigaCorrente = RigaCorrente + 1
        If cl.sqlScalar_bit("SELECT CentriDiCosto FROM TAB_PARAMETRI") = True Then
            dgElenco.Rows.Add()
            dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "CentroDiCosto"
            dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInFattureV("vis_CentroDiCosto")
            RigaCorrente = RigaCorrente + 1
        End If

        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Tot. Imponibile"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInFattureV("vis_TotaleImponibile")

        RigaCorrente = RigaCorrente + 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Tot. Imposta"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInFattureV("vis_TotaleImposta")

        RigaCorrente = RigaCorrente + 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Prezzo Acquisto"
        ' Invoices read the purchase-price flag with the same key-based reader as their other
        ' rows.
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInFattureV("vis_prezzoAcquisto")

        RigaCorrente = RigaCorrente + 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Magazzino"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInFattureV("vis_Magazzino")

        RigaCorrente = RigaCorrente + 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Movimenta Magazzino"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInFattureV("vis_ScaricaMagazzino")


        RigaCorrente = RigaCorrente + 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Giacenza"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInFattureV("vis_Giacenza")

        RigaCorrente = RigaCorrente + 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Storico Sconti"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInFattureV("vis_StoricoSconti")

        RigaCorrente = RigaCorrente + 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Ubicazione Mag."
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInFattureV("vis_colUbicazioneMag")

        RigaCorrente = RigaCorrente + 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Num. Protocollo"
        ' Num. Protocollo and Data Ricevuta exist only in this builder among the document lists.
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInFattureV("vis_colNumProtocollo")

        RigaCorrente = RigaCorrente + 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Data Ricevuta"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInFattureV("vis_colDataRicevuta")

        ' With cost centres off the ten fixed rows after Storico Prezzi occupy 9–18, so the
        ' commission block starts at index 19; with them on, at 20.
        RigaCorrente = RigaCorrente + 1
        If DisabilitaPerSmart() = False Then

            dgElenco.Rows.Add()
            dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "% Provvig."
            dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInFattureV("vis_Provv")

            RigaCorrente = RigaCorrente + 1
            If ModuloTaglieEColori = 1 Then
                dgElenco.Rows.Add()
                dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Taglie e Colori"
                dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInFattureV("vis_TagliaColore")
                RigaCorrente = RigaCorrente + 1
            End If

            ' Lot/serial rows appear only when DisabilitaPerSmart() is False and
            ' _GestLottiSeriali() is True together.
            If _GestLottiSeriali() = True Then

                dgElenco.Rows.Add()
                dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Seriale\Lotto"
                dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInFattureV("vis_SerialeLotto")
                RigaCorrente = RigaCorrente + 1

                dgElenco.Rows.Add()
                dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Data Scadenza Lotto"
                dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInFattureV("vis_DataScadLotto")
                RigaCorrente = RigaCorrente + 1

                dgElenco.Rows.Add()
                dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Data Produzione Lotto"
                dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInFattureV("vis_DataProdLotto")
                RigaCorrente = RigaCorrente + 1

                dgElenco.Rows.Add()
                dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Rif. Fornitore Lotti\Seriali"
                dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInFattureV("vis_NomeFornitoreRif")
                RigaCorrente = RigaCorrente + 1
            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds the rows for the delivery note line grid through _MostraColInDDT: the invoice
    ''' sequence including Num. Colli but without the protocol and receipt-date rows, so the
    ''' commission block starts two rows earlier than in invoices.
    ''' </summary>
    Sub ImpostaRighe_DDT()

        Dim RigaCorrente As Integer = 0

        ' Starts at literal row 0, so the grid must be empty before this call as well.
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", 0).Value = "Codice Art."
        dgElenco.Item("col_Abilita", 0).Value = _MostraColInDDT("vis_CodArticolo")

        RigaCorrente = RigaCorrente + 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Categoria"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInDDT("vis_categoria")

        RigaCorrente = RigaCorrente + 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Num. Colli"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInDDT("vis_NumColli")

        RigaCorrente = RigaCorrente + 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Aliq. IVA"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInDDT("vis_AliquotaIVA")

        RigaCorrente = RigaCorrente + 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Listino"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInDDT("vis_ModListino")


        RigaCorrente = RigaCorrente + 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "% Sconto 1"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInDDT("vis_Sconto1")

        RigaCorrente = RigaCorrente + 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "% Sconto 2"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInDDT("vis_Sconto2")

        RigaCorrente = RigaCorrente + 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "% Sconto 3"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInDDT("vis_Sconto3")

        RigaCorrente = RigaCorrente + 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Storico Prezzi"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInDDT("vis_StoricoPrezzi")

        RigaCorrente = RigaCorrente + 1
        ' The CentriDiCosto parameter decides whether row 9 is CentroDiCosto or Tot. Imponibile;
        ' nothing is cached between calls, so the grid reflects the parameter at the moment of
        ' filling.
        If cl.sqlScalar_bit("SELECT CentriDiCosto FROM TAB_PARAMETRI") = True Then
            dgElenco.Rows.Add()
            dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "CentroDiCosto"
            dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInDDT("vis_CentroDiCosto")
            RigaCorrente = RigaCorrente + 1
        End If

        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Tot. Imponibile"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInDDT("vis_TotaleImponibile")

        RigaCorrente = RigaCorrente + 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Tot. Imposta"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInDDT("vis_TotaleImposta")

        RigaCorrente = RigaCorrente + 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Prezzo Acquisto"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInDDT("vis_prezzoAcquisto")

        RigaCorrente = RigaCorrente + 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Magazzino"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInDDT("vis_Magazzino")

        RigaCorrente = RigaCorrente + 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Movimenta Magazzino"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInDDT("vis_ScaricaMagazzino")


        RigaCorrente = RigaCorrente + 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Giacenza"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInDDT("vis_Giacenza")


        RigaCorrente = RigaCorrente + 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Storico Sconti"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInDDT("vis_StoricoSconti")

        RigaCorrente = RigaCorrente + 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Ubicazione Mag."
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInDDT("vis_colUbicazioneMag")


        RigaCorrente = RigaCorrente + 1
        ' The commission, size/colour and lot rows follow at index 17 with cost centres off, or 18
        ' with them on.
        If DisabilitaPerSmart() = False Then

            dgElenco.Rows.Add()
            dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "% Provvig."
            dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInDDT("vis_Provv")

            RigaCorrente = RigaCorrente + 1
            If ModuloTaglieEColori = 1 Then
                dgElenco.Rows.Add()
                dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Taglie e Colori"
                dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInDDT("vis_TagliaColore")
                RigaCorrente = RigaCorrente + 1
            End If

            ' Same gating as in the other builders: these four rows need both the Smart check to
            ' pass and lot/serial management to be active.
            If _GestLottiSeriali() = True Then

                dgElenco.Rows.Add()
                dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Seriale\Lotto"
                dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInDDT("vis_SerialeLotto")
                RigaCorrente = RigaCorrente + 1

                dgElenco.Rows.Add()
                dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Data Scadenza Lotto"
                dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInDDT("vis_DataScadLotto")
                RigaCorrente = RigaCorrente + 1

                dgElenco.Rows.Add()
                dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Data Produzione Lotto"
                dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInDDT("vis_DataProdLotto")
                RigaCorrente = RigaCorrente + 1

                dgElenco.Rows.Add()
                dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Rif. Fornitore Lotti\Seriali"
                dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraColInDDT("vis_NomeFornitoreRif")
                RigaCorrente = RigaCorrente + 1
            End If

        End If
    End Sub

    ''' <summary>
    ''' Builds the rows for the article list, which has no optional rows: fourteen rows at indices
    ''' 0–13 in fixed order, each flag read by its own parameterless _Mostra...InEA function; here
    ''' RigaCorrente is incremented after each add, which yields the same indices as the
    ''' increment-first style.
    ''' </summary>
    Sub ImpostaRighe_FormElencoArticoli()

        Dim RigaCorrente As Integer = 0

        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "ID Articoli"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraIDArticoloInEA()
        RigaCorrente = RigaCorrente + 1


        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Codice Art. Sostituito"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraCodiceArtSostituitoInEA()
        RigaCorrente = RigaCorrente + 1


        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Codice Multiplo"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraCodiceMultiploInEA()
        RigaCorrente = RigaCorrente + 1


        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Barcode"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraBarcodeInEA()
        RigaCorrente = RigaCorrente + 1


        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Categoria"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostracategoriaInEA()
        RigaCorrente = RigaCorrente + 1


        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Listino"
        ' The row captioned Listino takes its flag from _MostraPrezzoFornitoreInEA.
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraPrezzoFornitoreInEA()
        RigaCorrente = RigaCorrente + 1


        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "% Sconto 1 Fornitore"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraScontoForn1InEA()
        RigaCorrente = RigaCorrente + 1


        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "% Sconto 2 Fornitore"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraScontoForn2InEA()
        RigaCorrente = RigaCorrente + 1


        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "% Sconto 3 Fornitore"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraScontoForn3InEA()
        RigaCorrente = RigaCorrente + 1


        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Prz.Acq.Scontato"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraPrzAcqScontatoInEA()
        RigaCorrente = RigaCorrente + 1

        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Costo Medio"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraCostoMedioInEA()
        RigaCorrente = RigaCorrente + 1


        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Qtà Dispon."
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraQtàDisponibileInEA()
        RigaCorrente = RigaCorrente + 1


        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Qtà Minima"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraQtàMinimaInEA()
        RigaCorrente = RigaCorrente + 1


        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", RigaCorrente).Value = "Ultimo Fornitore"
        dgElenco.Item("col_Abilita", RigaCorrente).Value = _MostraUltimoFornitoreInEA()
        ' After the last row RigaCorrente is 14, equal to the number of rows added.
        RigaCorrente = RigaCorrente + 1


    End Sub
#End Region

End Class
