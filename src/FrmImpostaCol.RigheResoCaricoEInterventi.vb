Partial Public Class FrmImpostaCol
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the grid with the columns of the customer return note, reading each value through
    ''' Mod_CreaFileConfig._MostraColonna with the same second argument "17" on every row. With no
    ''' cost centres and the optional block skipped, it adds 12 rows (indices 0 to 11). With cost
    ''' centres, sizes and colours, and lot management all active, it adds 17.
    ''' </summary>
    Public Sub ImpostaRighe_DDTResoDaCliente()
        ' i is always the index of the next row to fill, equal to the number of rows this method
        ' has added so far. It matches the row just created by Rows.Add only because the grid
        ' starts empty; rows already present would make the values land in earlier rows.
        Dim i As Integer = 0
        dgElenco.Rows.Add()
        ' The first row is addressed with a literal 0 rather than i. Both are 0 here, so the first
        ' label and value go into the row just added.
        dgElenco.Item("col_NomeColonna", 0).Value = "Codice Art."
        ' The returned value goes straight into the checkbox cell. The key string, not the label,
        ' selects which setting is read, so a label can be reworded without changing which stored
        ' setting the row shows.
        dgElenco.Item("col_Abilita", 0).Value = Mod_CreaFileConfig._MostraColonna("vis_CodArticolo", "17")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "Categoria"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileConfig._MostraColonna("vis_categoria", "17")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "Aliq. IVA"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileConfig._MostraColonna("vis_AliquotaIVA", "17")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "% Sconto 1"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileConfig._MostraColonna("vis_Sconto1", "17")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "% Sconto 2"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileConfig._MostraColonna("vis_Sconto2", "17")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "% Sconto 3"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileConfig._MostraColonna("vis_Sconto3", "17")
        i += 1
        ' The cost-centre row exists only when the call on the TAB_PARAMETRI query yields True,
        ' and i advances only inside the block. Every later row therefore shifts by one: "Tot.
        ' Imponibile" is row 6 without cost centres and row 7 with them.
        If cl.sqlScalar_bit("SELECT CentriDiCosto FROM TAB_PARAMETRI") Then
            dgElenco.Rows.Add()
            dgElenco.Item("col_NomeColonna", i).Value = "CentroDiCosto"
            dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileConfig._MostraColonna("vis_CentroDiCosto", "17")
            i += 1
        End If
        ' From here rows are unconditional again but keep using i, so their positions depend on
        ' the branch above rather than on fixed indices. Any code that reads these rows by
        ' position must apply the same conditions.
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "Tot. Imponibile"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileConfig._MostraColonna("vis_TotaleImponibile", "17")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "Tot. Imposta"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileConfig._MostraColonna("vis_TotaleImposta", "17")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "Magazzino"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileConfig._MostraColonna("vis_Magazzino", "17")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "Movimenta Magazzino"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileConfig._MostraColonna("vis_ScaricaMagazzino", "17")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "Giacenza"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileConfig._MostraColonna("vis_Giacenza", "17")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "Ubicazione Mag."
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileConfig._MostraColonna("vis_colUbicazioneMag", "17")
        i += 1

        ' All rows inside this block are skipped when DisabilitaPerSmart returns True, so the grid
        ' then ends at "Ubicazione Mag." with 12 or 13 rows.
        If ModuloAttivaLicenza.DisabilitaPerSmart() = False Then

            ' Only the exact value 1 shows the sizes-and-colours row; any other value of
            ' ModuloTaglieEColori, including 0, skips it.
            If ModuloTaglieEColori = 1 Then
                dgElenco.Rows.Add()
                dgElenco.Item("col_NomeColonna", i).Value = "Taglie e Colori"
                dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileConfig._MostraColonna("vis_TagliaColore", "17")
                i += 1
            End If

            ' The three lot rows are added together or not at all, in the order serial, expiry
            ' date, production date, after any sizes-and-colours row. Backslashes in the labels
            ' are literal, since Visual Basic strings have no escape sequences.
            If Mod_CreaFileConfig._GestLottiSeriali = True Then
                dgElenco.Rows.Add()
                dgElenco.Item("col_NomeColonna", i).Value = "Seriale\Lotto"
                dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileConfig._MostraColonna("vis_SerialeLotto", "17")
                i += 1
                dgElenco.Rows.Add()
                dgElenco.Item("col_NomeColonna", i).Value = "Data Scadenza Lotto"
                dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileConfig._MostraColonna("vis_DataScadLotto", "17")
                i += 1
                dgElenco.Rows.Add()
                dgElenco.Item("col_NomeColonna", i).Value = "Data Produzione Lotto"
                dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileConfig._MostraColonna("vis_DataProdLotto", "17")
                i += 1
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same layout and conditions as the customer return note list, but for loading purchase
    ''' invoices. Each value comes from Mod_CreaFileCfgRegFattCarico._MostraColInFattAcq, which
    ''' takes the key alone. The grid gets 12 rows (indices 0 to 11) up to 17, depending on cost
    ''' centres, the DisabilitaPerSmart result and the enabled modules.
    ''' </summary>
    Public Sub ImpostaRighe_RegFattCarico()
        Dim i As Integer = 0
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", 0).Value = "Codice Art."
        ' The first row again uses the literal index 0, which matches i only because the grid has
        ' no rows before this call.
        dgElenco.Item("col_Abilita", 0).Value = Mod_CreaFileCfgRegFattCarico._MostraColInFattAcq("vis_CodArticolo")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "Categoria"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgRegFattCarico._MostraColInFattAcq("vis_categoria")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "Aliq. IVA"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgRegFattCarico._MostraColInFattAcq("vis_AliquotaIVA")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "% Sconto 1"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgRegFattCarico._MostraColInFattAcq("vis_Sconto1")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "% Sconto 2"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgRegFattCarico._MostraColInFattAcq("vis_Sconto2")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "% Sconto 3"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgRegFattCarico._MostraColInFattAcq("vis_Sconto3")
        i += 1
        ' Same cost-centre gate as in the other lists. When it yields False, "Tot. Imponibile"
        ' takes row 6 instead of row 7.
        If cl.sqlScalar_bit("SELECT CentriDiCosto FROM TAB_PARAMETRI") Then
            dgElenco.Rows.Add()
            dgElenco.Item("col_NomeColonna", i).Value = "CentroDiCosto"
            dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgRegFattCarico._MostraColInFattAcq("vis_CentroDiCosto")
            i += 1
        End If
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "Tot. Imponibile"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgRegFattCarico._MostraColInFattAcq("vis_TotaleImponibile")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "Tot. Imposta"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgRegFattCarico._MostraColInFattAcq("vis_TotaleImposta")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "Magazzino"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgRegFattCarico._MostraColInFattAcq("vis_Magazzino")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "Movimenta Magazzino"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgRegFattCarico._MostraColInFattAcq("vis_ScaricaMagazzino")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "Giacenza"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgRegFattCarico._MostraColInFattAcq("vis_Giacenza")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "Ubicazione Mag."
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgRegFattCarico._MostraColInFattAcq("vis_colUbicazioneMag")
        i += 1

        ' When DisabilitaPerSmart returns True, the list stops at "Ubicazione Mag.", and neither
        ' the sizes-and-colours row nor the lot rows can appear, whatever their own switches say.
        If ModuloAttivaLicenza.DisabilitaPerSmart() = False Then

            If ModuloTaglieEColori = 1 Then
                dgElenco.Rows.Add()
                dgElenco.Item("col_NomeColonna", i).Value = "Taglie e Colori"
                dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgRegFattCarico._MostraColInFattAcq("vis_TagliaColore")
                i += 1
            End If

            ' The lot-management switch is read from Mod_CreaFileConfig, not from the
            ' purchase-invoice module, so the same flag governs every list in this form. The three
            ' values themselves still come from the purchase-invoice configuration.
            If Mod_CreaFileConfig._GestLottiSeriali = True Then
                dgElenco.Rows.Add()
                dgElenco.Item("col_NomeColonna", i).Value = "Seriale\Lotto"
                dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgRegFattCarico._MostraColInFattAcq("vis_SerialeLotto")
                i += 1
                dgElenco.Rows.Add()
                dgElenco.Item("col_NomeColonna", i).Value = "Data Scadenza Lotto"
                dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgRegFattCarico._MostraColInFattAcq("vis_DataScadLotto")
                i += 1
                dgElenco.Rows.Add()
                dgElenco.Item("col_NomeColonna", i).Value = "Data Produzione Lotto"
                dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgRegFattCarico._MostraColInFattAcq("vis_DataProdLotto")
                i += 1
            End If
        End If

    End Sub

    ''' <summary>
    ''' Fills the grid for the service sheet, reading values through
    ''' Mod_CreaFileCfgSkIntervento._MostraColInSKInterv. It adds "Listino", "Storico Prezzi" and
    ''' "Prezzo Acquisto" to the shared rows, so the base list has 15 rows, or 16 with cost centres.
    ''' The commission row, the sizes-and-colours row and four lot rows can raise it to 22.
    ''' </summary>
    Public Sub ImpostaRighe_SKIntervento()
        Dim i As Integer = 0
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", 0).Value = "Codice Art."
        dgElenco.Item("col_Abilita", 0).Value = Mod_CreaFileCfgSkIntervento._MostraColInSKInterv("vis_CodArticolo")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "Categoria"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgSkIntervento._MostraColInSKInterv("vis_categoria")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "Aliq. IVA"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgSkIntervento._MostraColInSKInterv("vis_AliquotaIVA")
        i += 1
        dgElenco.Rows.Add()
        ' The price-list row sits between VAT rate and the discounts. It pushes the discount rows
        ' and everything after them further down than in the return-note and purchase-invoice
        ' lists.
        dgElenco.Item("col_NomeColonna", i).Value = "Listino"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgSkIntervento._MostraColInSKInterv("vis_ModListino")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "% Sconto 1"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgSkIntervento._MostraColInSKInterv("vis_Sconto1")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "% Sconto 2"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgSkIntervento._MostraColInSKInterv("vis_Sconto2")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "% Sconto 3"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgSkIntervento._MostraColInSKInterv("vis_Sconto3")
        i += 1
        dgElenco.Rows.Add()
        ' "Storico Prezzi" is row 7, the last row before the optional cost-centre row, which
        ' therefore falls at index 8 when present.
        dgElenco.Item("col_NomeColonna", i).Value = "Storico Prezzi"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgSkIntervento._MostraColInSKInterv("vis_StoricoPrezzi")
        i += 1
        ' When this condition is False, i stays at 8 and "Tot. Imponibile" takes index 8 instead
        ' of 9.
        If cl.sqlScalar_bit("SELECT CentriDiCosto FROM TAB_PARAMETRI") Then
            dgElenco.Rows.Add()
            dgElenco.Item("col_NomeColonna", i).Value = "CentroDiCosto"
            dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgSkIntervento._MostraColInSKInterv("vis_CentroDiCosto")
            i += 1
        End If
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "Tot. Imponibile"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgSkIntervento._MostraColInSKInterv("vis_TotaleImponibile")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "Tot. Imposta"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgSkIntervento._MostraColInSKInterv("vis_TotaleImposta")
        i += 1
        dgElenco.Rows.Add()
        ' "Prezzo Acquisto" follows the two totals: it is row 10 without cost centres and row 11
        ' with them.
        dgElenco.Item("col_NomeColonna", i).Value = "Prezzo Acquisto"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgSkIntervento._MostraColInSKInterv("vis_prezzoAcquisto")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "Magazzino"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgSkIntervento._MostraColInSKInterv("vis_Magazzino")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "Movimenta Magazzino"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgSkIntervento._MostraColInSKInterv("vis_ScaricaMagazzino")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "Giacenza"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgSkIntervento._MostraColInSKInterv("vis_Giacenza")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "Ubicazione Mag."
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgSkIntervento._MostraColInSKInterv("vis_colUbicazioneMag")
        i += 1

        ' In the service sheet the commission row sits inside the gated block but under no inner
        ' condition. It appears whenever DisabilitaPerSmart returns False, ahead of the
        ' sizes-and-colours and lot rows.
        If ModuloAttivaLicenza.DisabilitaPerSmart() = False Then
            dgElenco.Rows.Add()
            dgElenco.Item("col_NomeColonna", i).Value = "% Provvig."
            dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgSkIntervento._MostraColInSKInterv("vis_Provv")
            i += 1

            If ModuloTaglieEColori = 1 Then
                dgElenco.Rows.Add()
                dgElenco.Item("col_NomeColonna", i).Value = "Taglie e Colori"
                dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgSkIntervento._MostraColInSKInterv("vis_TagliaColore")
                i += 1
            End If

            ' Here lot management adds four rows rather than three, the last being the supplier
            ' reference for lots and serials. With every option active, the final index written is
            ' 21.
            If Mod_CreaFileConfig._GestLottiSeriali = True Then
                dgElenco.Rows.Add()
                dgElenco.Item("col_NomeColonna", i).Value = "Seriale\Lotto"
                dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgSkIntervento._MostraColInSKInterv("vis_SerialeLotto")
                i += 1
                dgElenco.Rows.Add()
                dgElenco.Item("col_NomeColonna", i).Value = "Data Scadenza Lotto"
                dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgSkIntervento._MostraColInSKInterv("vis_DataScadLotto")
                i += 1
                dgElenco.Rows.Add()
                dgElenco.Item("col_NomeColonna", i).Value = "Data Produzione Lotto"
                dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgSkIntervento._MostraColInSKInterv("vis_DataProdLotto")
                i += 1
                dgElenco.Rows.Add()
                dgElenco.Item("col_NomeColonna", i).Value = "Rif. Fornitore Lotti\Seriali"
                dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgSkIntervento._MostraColInSKInterv("vis_NomeFornitoreRif")
                i += 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the grid for credit notes through Mod_CreaFileCfgNC._MostraColInFattureNC. It follows
    ''' the service-sheet layout, plus a "Storico Sconti" row between "Giacenza" and "Ubicazione
    ''' Mag.". The count runs from 16 rows (indices 0 to 15) to 23, when cost centres, the gated
    ''' block, sizes and colours, and lot management are all active.
    ''' </summary>
    Public Sub ImpostaRighe_NotaAccredito()
        Dim i As Integer = 0
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", 0).Value = "Codice Art."
        dgElenco.Item("col_Abilita", 0).Value = Mod_CreaFileCfgNC._MostraColInFattureNC("vis_CodArticolo")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "Categoria"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgNC._MostraColInFattureNC("vis_categoria")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "Aliq. IVA"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgNC._MostraColInFattureNC("vis_AliquotaIVA")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "Listino"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgNC._MostraColInFattureNC("vis_ModListino")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "% Sconto 1"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgNC._MostraColInFattureNC("vis_Sconto1")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "% Sconto 2"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgNC._MostraColInFattureNC("vis_Sconto2")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "% Sconto 3"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgNC._MostraColInFattureNC("vis_Sconto3")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "Storico Prezzi"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgNC._MostraColInFattureNC("vis_StoricoPrezzi")
        i += 1
        ' The cost-centre row lands at index 8 when present, and every later row, including the
        ' discount-history row, moves down by one.
        If cl.sqlScalar_bit("SELECT CentriDiCosto FROM TAB_PARAMETRI") Then
            dgElenco.Rows.Add()
            dgElenco.Item("col_NomeColonna", i).Value = "CentroDiCosto"
            dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgNC._MostraColInFattureNC("vis_CentroDiCosto")
            i += 1
        End If
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "Tot. Imponibile"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgNC._MostraColInFattureNC("vis_TotaleImponibile")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "Tot. Imposta"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgNC._MostraColInFattureNC("vis_TotaleImposta")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "Prezzo Acquisto"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgNC._MostraColInFattureNC("vis_prezzoAcquisto")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "Magazzino"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgNC._MostraColInFattureNC("vis_Magazzino")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "Movimenta Magazzino"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgNC._MostraColInFattureNC("vis_ScaricaMagazzino")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "Giacenza"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgNC._MostraColInFattureNC("vis_Giacenza")
        i += 1
        dgElenco.Rows.Add()
        ' Present only in the credit-note list: it is row 14 without cost centres and row 15 with
        ' them.
        dgElenco.Item("col_NomeColonna", i).Value = "Storico Sconti"
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgNC._MostraColInFattureNC("vis_StoricoSconti")
        i += 1
        dgElenco.Rows.Add()
        dgElenco.Item("col_NomeColonna", i).Value = "Ubicazione Mag."
        dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgNC._MostraColInFattureNC("vis_colUbicazioneMag")
        i += 1

        ' Same gated block as the service sheet: commission first, then the optional
        ' sizes-and-colours and lot rows, each advancing i only when it is added.
        If ModuloAttivaLicenza.DisabilitaPerSmart() = False Then
            dgElenco.Rows.Add()
            dgElenco.Item("col_NomeColonna", i).Value = "% Provvig."
            dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgNC._MostraColInFattureNC("vis_Provv")
            i += 1

            If ModuloTaglieEColori = 1 Then
                dgElenco.Rows.Add()
                dgElenco.Item("col_NomeColonna", i).Value = "Taglie e Colori"
                dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgNC._MostraColInFattureNC("vis_TagliaColore")
                i += 1
            End If

            If Mod_CreaFileConfig._GestLottiSeriali = True Then
                dgElenco.Rows.Add()
                dgElenco.Item("col_NomeColonna", i).Value = "Seriale\Lotto"
                dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgNC._MostraColInFattureNC("vis_SerialeLotto")
                i += 1
                dgElenco.Rows.Add()
                dgElenco.Item("col_NomeColonna", i).Value = "Data Scadenza Lotto"
                dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgNC._MostraColInFattureNC("vis_DataScadLotto")
                i += 1
                dgElenco.Rows.Add()
                dgElenco.Item("col_NomeColonna", i).Value = "Data Produzione Lotto"
                dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgNC._MostraColInFattureNC("vis_DataProdLotto")
                i += 1
                ' Fourth lot row, shared with the service sheet but absent from the return-note
                ' and purchase-invoice lists. With all options on it is row 22, the last row in
                ' the grid.
                dgElenco.Rows.Add()
                dgElenco.Item("col_NomeColonna", i).Value = "Rif. Fornitore Lotti\Seriali"
                dgElenco.Item("col_Abilita", i).Value = Mod_CreaFileCfgNC._MostraColInFattureNC("vis_NomeFornitoreRif")
                i += 1
            End If
        End If
    End Sub

End Class
