Partial Public Class FrmImpostaCol
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the rows for sales quotes, reading every value through _MostraColInPrev. The result
    ''' has 15 rows at minimum: 8 fixed rows, then 7 fixed total and stock rows. It can grow to 22
    ''' with cost centre, commission, size/colour and the four lot rows.
    ''' </summary>
    Public Sub ImpostaRighe_PreventivoVendita()
        ' riga follows the Rows.Add order from 0, so the grid must start empty. Otherwise Rows.Add
        ' appends below existing rows while riga still writes from row 0, overwriting old rows and
        ' leaving the new ones blank.
        Dim riga As Integer = 0

        ' The first row is written with a literal 0 instead of riga; both are 0 here, so keep them
        ' in step if rows are ever inserted above it.
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", 0).Value = "Codice Art."
        ' The "vis_" key, not the label, selects which setting is read. Label and key must change
        ' together, or the checkbox will show another column's setting.
        dgElenco("col_Abilita", 0).Value = _MostraColInPrev("vis_CodArticolo")

        ' Fixed rows use the order increment, then Add, then write. Before each Add, riga already
        ' equals the index the new row will get.
        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "Categoria"
        dgElenco("col_Abilita", riga).Value = _MostraColInPrev("vis_categoria")

        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "Aliq. IVA"
        dgElenco("col_Abilita", riga).Value = _MostraColInPrev("vis_AliquotaIVA")

        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "Listino"
        dgElenco("col_Abilita", riga).Value = _MostraColInPrev("vis_ModListino")

        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "% Sconto 1"
        dgElenco("col_Abilita", riga).Value = _MostraColInPrev("vis_Sconto1")

        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "% Sconto 2"
        dgElenco("col_Abilita", riga).Value = _MostraColInPrev("vis_Sconto2")

        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "% Sconto 3"
        dgElenco("col_Abilita", riga).Value = _MostraColInPrev("vis_Sconto3")

        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "Storico Prezzi"
        dgElenco("col_Abilita", riga).Value = _MostraColInPrev("vis_StoricoPrezzi")

        ' riga becomes 8 here, the index of the next free row, whether or not the cost-centre row
        ' is added. That is why the increment sits outside the If.
        riga = riga + 1
        ' Queries TAB_PARAMETRI on every fill. When the flag is on, row 8 is "CentroDiCosto" and
        ' the totals start at row 9; when off, "Tot. Imponibile" takes row 8.
        If VariabiliGlobali.cl.sqlScalar_bit("SELECT CentriDiCosto FROM TAB_PARAMETRI") = True Then
            dgElenco.Rows.Add()
            dgElenco("col_NomeColonna", riga).Value = "CentroDiCosto"
            dgElenco("col_Abilita", riga).Value = _MostraColInPrev("vis_CentroDiCosto")
            ' This increment stays inside the If, so skipping the block leaves riga on the free
            ' index for "Tot. Imponibile".
            riga = riga + 1
        End If

        ' No increment precedes this Add, because the step above (or the one before the If)
        ' already advanced riga to this row's index.
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "Tot. Imponibile"
        dgElenco("col_Abilita", riga).Value = _MostraColInPrev("vis_TotaleImponibile")

        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "Tot. Imposta"
        dgElenco("col_Abilita", riga).Value = _MostraColInPrev("vis_TotaleImposta")

        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "Prezzo Acquisto"
        dgElenco("col_Abilita", riga).Value = _MostraColInPrev("vis_prezzoAcquisto")

        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "Magazzino"
        dgElenco("col_Abilita", riga).Value = _MostraColInPrev("vis_Magazzino")

        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "Giacenza"
        dgElenco("col_Abilita", riga).Value = _MostraColInPrev("vis_Giacenza")

        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "Storico Sconti"
        dgElenco("col_Abilita", riga).Value = _MostraColInPrev("vis_StoricoSconti")

        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "Ubicazione Mag."
        dgElenco("col_Abilita", riga).Value = _MostraColInPrev("vis_colUbicazioneMag")

        ' riga now equals the row count: 15 without cost centres, 16 with them. It is the index
        ' for the commission row if that row is added.
        riga = riga + 1
        ' Commission, size/colour and lot/serial rows are all nested here. When DisabilitaPerSmart
        ' returns True, none of them appear, even if the size/colour module or lot tracking is
        ' enabled.
        If ModuloAttivaLicenza.DisabilitaPerSmart() = False Then
            dgElenco.Rows.Add()
            dgElenco("col_NomeColonna", riga).Value = "% Provvig."
            dgElenco("col_Abilita", riga).Value = _MostraColInPrev("vis_Provv")

            ' Advances past the commission row so the optional blocks below start on a free index.
            ' Each block advances riga itself after its last row.
            riga = riga + 1
            ' Only the value 1 turns the size/colour row on; any other value of
            ' ModuloTaglieEColori skips it.
            If VariabiliGlobali.ModuloTaglieEColori = 1 Then
                dgElenco.Rows.Add()
                dgElenco("col_NomeColonna", riga).Value = "Taglie e Colori"
                dgElenco("col_Abilita", riga).Value = _MostraColInPrev("vis_TagliaColore")
                riga = riga + 1
            End If

            ' Lot tracking adds four rows as a group: serial/lot, expiry date, production date and
            ' supplier reference. There is never a partial set.
            If _GestLottiSeriali() = True Then
                dgElenco.Rows.Add()
                ' In Visual Basic a backslash in a string literal is not an escape, so the label
                ' shows a literal backslash.
                dgElenco("col_NomeColonna", riga).Value = "Seriale\Lotto"
                dgElenco("col_Abilita", riga).Value = _MostraColInPrev("vis_SerialeLotto")

                riga = riga + 1
                dgElenco.Rows.Add()
                dgElenco("col_NomeColonna", riga).Value = "Data Scadenza Lotto"
                dgElenco("col_Abilita", riga).Value = _MostraColInPrev("vis_DataScadLotto")

                riga = riga + 1
                dgElenco.Rows.Add()
                dgElenco("col_NomeColonna", riga).Value = "Data Produzione Lotto"
                dgElenco("col_Abilita", riga).Value = _MostraColInPrev("vis_DataProdLotto")

                riga = riga + 1
                dgElenco.Rows.Add()
                dgElenco("col_NomeColonna", riga).Value = "Rif. Fornitore Lotti\Seriali"
                dgElenco("col_Abilita", riga).Value = _MostraColInPrev("vis_NomeFornitoreRif")

                ' After this last increment, riga equals the final row count, for example 22 with
                ' every option on. Nothing later reads it.
                riga = riga + 1
            End If
        End If


    End Sub


    ''' <summary>
    ''' Builds the rows for supplier orders through _MostraColInOrdineAcq. It has no "Listino" row,
    ''' so every later row sits one index lower than in quotes: "Storico Prezzi" is row 6 and the
    ''' optional cost centre is row 7. The result ranges from 14 to 21 rows.
    ''' </summary>
    Public Sub ImpostaRighe_OrdineAlFornitore()
        Dim riga As Integer = 0

        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", 0).Value = "Codice Art."
        dgElenco("col_Abilita", 0).Value = _MostraColInOrdineAcq("vis_CodArticolo")

        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "Categoria"
        dgElenco("col_Abilita", riga).Value = _MostraColInOrdineAcq("vis_categoria")

        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "Aliq. IVA"
        dgElenco("col_Abilita", riga).Value = _MostraColInOrdineAcq("vis_AliquotaIVA")

        ' Without the "Listino" row, "% Sconto 1" lands on row 3 here but on row 4 in the quote
        ' and tax-receipt layouts. Row positions are not shared across document types.
        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "% Sconto 1"
        dgElenco("col_Abilita", riga).Value = _MostraColInOrdineAcq("vis_Sconto1")

        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "% Sconto 2"
        dgElenco("col_Abilita", riga).Value = _MostraColInOrdineAcq("vis_Sconto2")

        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "% Sconto 3"
        dgElenco("col_Abilita", riga).Value = _MostraColInOrdineAcq("vis_Sconto3")

        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "Storico Prezzi"
        dgElenco("col_Abilita", riga).Value = _MostraColInOrdineAcq("vis_StoricoPrezzi")

        ' riga becomes 7, the free index for either "CentroDiCosto" or, when cost centres are off,
        ' "Tot. Imponibile".
        riga = riga + 1
        ' The same parameter query as the other layouts, repeated on each fill, so turning cost
        ' centres on or off changes every later row index here too.
        If VariabiliGlobali.cl.sqlScalar_bit("SELECT CentriDiCosto FROM TAB_PARAMETRI") = True Then
            dgElenco.Rows.Add()
            dgElenco("col_NomeColonna", riga).Value = "CentroDiCosto"
            dgElenco("col_Abilita", riga).Value = _MostraColInOrdineAcq("vis_CentroDiCosto")
            riga = riga + 1
        End If


        ' Adds the first total row at riga: 7 without cost centres, 8 with them.
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "Tot. Imponibile"
        dgElenco("col_Abilita", riga).Value = _MostraColInOrdineAcq("vis_TotaleImponibile")

        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "Tot. Imposta"
        dgElenco("col_Abilita", riga).Value = _MostraColInOrdineAcq("vis_TotaleImposta")

        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "Prezzo Acquisto"
        dgElenco("col_Abilita", riga).Value = _MostraColInOrdineAcq("vis_prezzoAcquisto")

        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "Magazzino"
        dgElenco("col_Abilita", riga).Value = _MostraColInOrdineAcq("vis_Magazzino")

        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "Giacenza"
        dgElenco("col_Abilita", riga).Value = _MostraColInOrdineAcq("vis_Giacenza")

        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "Storico Sconti"
        dgElenco("col_Abilita", riga).Value = _MostraColInOrdineAcq("vis_StoricoSconti")

        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "Ubicazione Mag."
        dgElenco("col_Abilita", riga).Value = _MostraColInOrdineAcq("vis_colUbicazioneMag")

        ' riga here is 14 without cost centres or 15 with them, and becomes the commission row's
        ' index.
        riga = riga + 1
        ' Same licence gate as in the other layouts. The size/colour and lot rows depend on it as
        ' well as on their own switches.
        If ModuloAttivaLicenza.DisabilitaPerSmart() = False Then
            dgElenco.Rows.Add()
            dgElenco("col_NomeColonna", riga).Value = "% Provvig."
            dgElenco("col_Abilita", riga).Value = _MostraColInOrdineAcq("vis_Provv")

            riga = riga + 1
            If VariabiliGlobali.ModuloTaglieEColori = 1 Then
                dgElenco.Rows.Add()
                dgElenco("col_NomeColonna", riga).Value = "Taglie e Colori"
                dgElenco("col_Abilita", riga).Value = _MostraColInOrdineAcq("vis_TagliaColore")
                riga = riga + 1
            End If

            If _GestLottiSeriali() = True Then
                dgElenco.Rows.Add()
                dgElenco("col_NomeColonna", riga).Value = "Seriale\Lotto"
                dgElenco("col_Abilita", riga).Value = _MostraColInOrdineAcq("vis_SerialeLotto")

                riga = riga + 1
                dgElenco.Rows.Add()
                dgElenco("col_NomeColonna", riga).Value = "Data Scadenza Lotto"
                dgElenco("col_Abilita", riga).Value = _MostraColInOrdineAcq("vis_DataScadLotto")

                riga = riga + 1
                dgElenco.Rows.Add()
                dgElenco("col_NomeColonna", riga).Value = "Data Produzione Lotto"
                dgElenco("col_Abilita", riga).Value = _MostraColInOrdineAcq("vis_DataProdLotto")

                riga = riga + 1
                dgElenco.Rows.Add()
                dgElenco("col_NomeColonna", riga).Value = "Rif. Fornitore Lotti\Seriali"
                dgElenco("col_Abilita", riga).Value = _MostraColInOrdineAcq("vis_NomeFornitoreRif")

                riga = riga + 1
            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds the rows for customer orders through _MostraColInOrdineV. It adds a "Num. Colli" row
    ''' at index 2, so it has 9 fixed rows before the cost-centre check and 16 to 23 rows overall.
    ''' The cost-centre part uses increment-before-add instead of the trailing increment of the
    ''' other layouts, with the same resulting indices.
    ''' </summary>
    Public Sub ImpostaRighe_OrdineAlCliente()
        ' As in the other layouts, riga counts from 0 and assumes the grid starts empty.
        Dim riga As Integer = 0

        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", 0).Value = "Codice Art."
        dgElenco("col_Abilita", 0).Value = _MostraColInOrdineV("vis_CodArticolo")

        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "Categoria"
        dgElenco("col_Abilita", riga).Value = _MostraColInOrdineV("vis_categoria")

        riga = riga + 1
        dgElenco.Rows.Add()
        ' This row exists only in the customer-order layout and shifts every later row down by one
        ' compared with quotes. For example, "Aliq. IVA" is row 3 here and row 2 in quotes.
        dgElenco("col_NomeColonna", riga).Value = "Num. Colli"
        dgElenco("col_Abilita", riga).Value = _MostraColInOrdineV("vis_NumColli")

        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "Aliq. IVA"
        dgElenco("col_Abilita", riga).Value = _MostraColInOrdineV("vis_AliquotaIVA")

        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "Listino"
        dgElenco("col_Abilita", riga).Value = _MostraColInOrdineV("vis_ModListino")

        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "% Sconto 1"
        dgElenco("col_Abilita", riga).Value = _MostraColInOrdineV("vis_Sconto1")

        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "% Sconto 2"
        dgElenco("col_Abilita", riga).Value = _MostraColInOrdineV("vis_Sconto2")

        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "% Sconto 3"
        dgElenco("col_Abilita", riga).Value = _MostraColInOrdineV("vis_Sconto3")

        ' riga is 8 after this increment and stays on the last written row, "Storico Prezzi",
        ' until the next step advances it.
        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "Storico Prezzi"
        dgElenco("col_Abilita", riga).Value = _MostraColInOrdineV("vis_StoricoPrezzi")


        ' Unlike the other layouts, riga is not advanced before this If, because each branch below
        ' increments just before its own Add.
        If VariabiliGlobali.cl.sqlScalar_bit("SELECT CentriDiCosto FROM TAB_PARAMETRI") = True Then
            ' Increments before the Add, so "CentroDiCosto" is row 9. The following increment then
            ' puts "Tot. Imponibile" at row 10; without cost centres it is row 9.
            riga = riga + 1
            dgElenco.Rows.Add()
            dgElenco("col_NomeColonna", riga).Value = "CentroDiCosto"
            dgElenco("col_Abilita", riga).Value = _MostraColInOrdineV("vis_CentroDiCosto")
        End If

        ' This increment always runs. It moves riga off either "Storico Prezzi" or
        ' "CentroDiCosto", whichever was written last.
        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "Tot. Imponibile"
        dgElenco("col_Abilita", riga).Value = _MostraColInOrdineV("vis_TotaleImponibile")

        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "Tot. Imposta"
        dgElenco("col_Abilita", riga).Value = _MostraColInOrdineV("vis_TotaleImposta")

        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "Prezzo Acquisto"
        dgElenco("col_Abilita", riga).Value = _MostraColInOrdineV("vis_prezzoAcquisto")


        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "Magazzino"
        dgElenco("col_Abilita", riga).Value = _MostraColInOrdineV("vis_Magazzino")

        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "Giacenza"
        dgElenco("col_Abilita", riga).Value = _MostraColInOrdineV("vis_Giacenza")

        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "Storico Sconti"
        dgElenco("col_Abilita", riga).Value = _MostraColInOrdineV("vis_StoricoSconti")

        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "Ubicazione Mag."
        dgElenco("col_Abilita", riga).Value = _MostraColInOrdineV("vis_colUbicazioneMag")

        ' From here the layout returns to the trailing-increment style. riga equals the row count,
        ' 16 or 17, and is the index of the commission row.
        riga = riga + 1
        ' Commission, size/colour and lot rows again all depend on DisabilitaPerSmart returning
        ' False.
        If ModuloAttivaLicenza.DisabilitaPerSmart() = False Then
            dgElenco.Rows.Add()
            dgElenco("col_NomeColonna", riga).Value = "% Provvig."
            dgElenco("col_Abilita", riga).Value = _MostraColInOrdineV("vis_Provv")

            riga = riga + 1
            If VariabiliGlobali.ModuloTaglieEColori = 1 Then
                dgElenco.Rows.Add()
                dgElenco("col_NomeColonna", riga).Value = "Taglie e Colori"
                dgElenco("col_Abilita", riga).Value = _MostraColInOrdineV("vis_TagliaColore")
                riga = riga + 1
            End If

            If _GestLottiSeriali() = True Then
                dgElenco.Rows.Add()
                dgElenco("col_NomeColonna", riga).Value = "Seriale\Lotto"
                dgElenco("col_Abilita", riga).Value = _MostraColInOrdineV("vis_SerialeLotto")

                riga = riga + 1
                dgElenco.Rows.Add()
                dgElenco("col_NomeColonna", riga).Value = "Data Scadenza Lotto"
                dgElenco("col_Abilita", riga).Value = _MostraColInOrdineV("vis_DataScadLotto")

                riga = riga + 1
                dgElenco.Rows.Add()
                dgElenco("col_NomeColonna", riga).Value = "Data Produzione Lotto"
                dgElenco("col_Abilita", riga).Value = _MostraColInOrdineV("vis_DataProdLotto")

                riga = riga + 1
                dgElenco.Rows.Add()
                dgElenco("col_NomeColonna", riga).Value = "Rif. Fornitore Lotti\Seriali"
                dgElenco("col_Abilita", riga).Value = _MostraColInOrdineV("vis_NomeFornitoreRif")

                riga = riga + 1
            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds the rows for tax receipts through _MostraColInRicFIscale, with the same fixed start
    ''' as quotes. It also has a "Movimenta Magazzino" row right after "Magazzino", giving 16 to 23
    ''' rows.
    ''' </summary>
    Public Sub ImpostaRighe_RicFiscale()
        ' riga counts from 0 against an empty grid, like the other three layouts.
        Dim riga As Integer = 0

        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", 0).Value = "Codice Art."
        dgElenco("col_Abilita", 0).Value = _MostraColInRicFIscale("vis_CodArticolo")

        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "Categoria"
        dgElenco("col_Abilita", riga).Value = _MostraColInRicFIscale("vis_categoria")

        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "Aliq. IVA"
        dgElenco("col_Abilita", riga).Value = _MostraColInRicFIscale("vis_AliquotaIVA")

        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "Listino"
        dgElenco("col_Abilita", riga).Value = _MostraColInRicFIscale("vis_ModListino")

        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "% Sconto 1"
        dgElenco("col_Abilita", riga).Value = _MostraColInRicFIscale("vis_Sconto1")

        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "% Sconto 2"
        dgElenco("col_Abilita", riga).Value = _MostraColInRicFIscale("vis_Sconto2")

        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "% Sconto 3"
        dgElenco("col_Abilita", riga).Value = _MostraColInRicFIscale("vis_Sconto3")

        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "Storico Prezzi"
        dgElenco("col_Abilita", riga).Value = _MostraColInRicFIscale("vis_StoricoPrezzi")

        ' riga becomes 8, the shared free index for the cost-centre row or, when that row is
        ' skipped, "Tot. Imponibile".
        riga = riga + 1
        If VariabiliGlobali.cl.sqlScalar_bit("SELECT CentriDiCosto FROM TAB_PARAMETRI") = True Then
            dgElenco.Rows.Add()
            dgElenco("col_NomeColonna", riga).Value = "CentroDiCosto"
            dgElenco("col_Abilita", riga).Value = _MostraColInRicFIscale("vis_CentroDiCosto")
            riga = riga + 1
        End If

        ' Written at riga without a prior increment: row 8 without cost centres, row 9 with them.
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "Tot. Imponibile"
        dgElenco("col_Abilita", riga).Value = _MostraColInRicFIscale("vis_TotaleImponibile")

        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "Tot. Imposta"
        dgElenco("col_Abilita", riga).Value = _MostraColInRicFIscale("vis_TotaleImposta")

        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "Prezzo Acquisto"
        dgElenco("col_Abilita", riga).Value = _MostraColInRicFIscale("vis_prezzoAcquisto")


        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "Magazzino"
        dgElenco("col_Abilita", riga).Value = _MostraColInRicFIscale("vis_Magazzino")

        ' This row, keyed "vis_ScaricaMagazzino", appears only in the tax-receipt layout. It
        ' pushes "Giacenza" to row 13 without cost centres, where quotes have it at row 12.
        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "Movimenta Magazzino"
        dgElenco("col_Abilita", riga).Value = _MostraColInRicFIscale("vis_ScaricaMagazzino")

        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "Giacenza"
        dgElenco("col_Abilita", riga).Value = _MostraColInRicFIscale("vis_Giacenza")

        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "Storico Sconti"
        dgElenco("col_Abilita", riga).Value = _MostraColInRicFIscale("vis_StoricoSconti")

        riga = riga + 1
        dgElenco.Rows.Add()
        dgElenco("col_NomeColonna", riga).Value = "Ubicazione Mag."
        dgElenco("col_Abilita", riga).Value = _MostraColInRicFIscale("vis_colUbicazioneMag")

        ' riga is 16 without cost centres or 17 with them, the index for the commission row.
        riga = riga + 1
        ' When DisabilitaPerSmart returns True, the receipt layout stops after "Ubicazione Mag."
        ' with 16 or 17 rows.
        If ModuloAttivaLicenza.DisabilitaPerSmart() = False Then
            dgElenco.Rows.Add()
            dgElenco("col_NomeColonna", riga).Value = "% Provvig."
            dgElenco("col_Abilita", riga).Value = _MostraColInRicFIscale("vis_Provv")

            riga = riga + 1
            If VariabiliGlobali.ModuloTaglieEColori = 1 Then
                dgElenco.Rows.Add()
                dgElenco("col_NomeColonna", riga).Value = "Taglie e Colori"
                dgElenco("col_Abilita", riga).Value = _MostraColInRicFIscale("vis_TagliaColore")
                riga = riga + 1
            End If

            ' Adds the same four lot/serial rows as the other layouts, each with its own "vis_"
            ' key read through the receipt helper.
            If _GestLottiSeriali() = True Then
                dgElenco.Rows.Add()
                dgElenco("col_NomeColonna", riga).Value = "Seriale\Lotto"
                dgElenco("col_Abilita", riga).Value = _MostraColInRicFIscale("vis_SerialeLotto")

                riga = riga + 1
                dgElenco.Rows.Add()
                dgElenco("col_NomeColonna", riga).Value = "Data Scadenza Lotto"
                dgElenco("col_Abilita", riga).Value = _MostraColInRicFIscale("vis_DataScadLotto")

                riga = riga + 1
                dgElenco.Rows.Add()
                dgElenco("col_NomeColonna", riga).Value = "Data Produzione Lotto"
                dgElenco("col_Abilita", riga).Value = _MostraColInRicFIscale("vis_DataProdLotto")

                riga = riga + 1
                dgElenco.Rows.Add()
                dgElenco("col_NomeColonna", riga).Value = "Rif. Fornitore Lotti\Seriali"
                dgElenco("col_Abilita", riga).Value = _MostraColInRicFIscale("vis_NomeFornitoreRif")

                riga = riga + 1
            End If
        End If

    End Sub

End Class
