Partial Public Class Form_Articoli
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Last list price for which the grid prices were recomputed; VerificaAggtxtPrzUnitAggiornato
    ''' compares txtPrzListinoCostr against it so that a validation with an unchanged price does not
    ''' recompute again, and it starts at 0, so the first non-zero list price always triggers a
    ''' recomputation.
    ''' </summary>
    Dim txtPrzUnitAggiornato As Decimal

#Region "Funzioni per Listini Prezzi"
    '---------determina l'evento Editing Control Showing del datagridview usato nella form di inserimento articoli ----------------------
    Private Sub dgListiniPrezzi_EditingControlShowing(
    ByVal sender As Object,
    ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) _
    Handles dgListiniPrezzi.EditingControlShowing
        ' The handler is attached to the editing TextBox for every column, so typing a period in
        ' any cell enters a comma, the decimal separator the numeric parsing below expects.
        RemoveHandler e.Control.KeyPress, AddressOf dgListiniPrezzi_EditingControl_KeyPress
        AddHandler e.Control.KeyPress, AddressOf dgListiniPrezzi_EditingControl_KeyPress
    End Sub
    Private Sub dgListiniPrezzi_EditingControl_KeyPress(ByVal s As Object, ByVal a As KeyPressEventArgs)
        If a.KeyChar = "."c Then
            a.KeyChar = ","c
        End If
    End Sub
    Private Sub dgListiniPrezzi_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgListiniPrezzi.CellEndEdit
        ' Cleans the typed value of the seven price, markup and discount columns so that they
        ' always end up as a number formatted with SQL_intNumDecPrz decimals, and falls back to
        ' zero instead of leaving invalid text.
        Try
            ' Verifica che l'indice della riga e della colonna siano validi
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then
                ' Negative indices come from header cells, which hold no price value.
                Return
            End If

            ' Recupera la cella modificata
            Dim cell As DataGridViewCell = dgListiniPrezzi.Rows(e.RowIndex).Cells(e.ColumnIndex)
            ' Nothing and DBNull are both handled as an empty cell, so the empty-string branch
            ' below covers a cleared cell too.
            Dim valoreCella As String = If(cell.Value Is Nothing OrElse cell.Value Is DBNull.Value, "", cell.Value.ToString().Trim())

            ' Verifica che la colonna modificata sia una di quelle da trattare
            If Not ({dgListiniPrezzi.Columns("dgList_Prezzo").Index,
                     dgListiniPrezzi.Columns("dgList_PrezzoIvato").Index,
                     dgListiniPrezzi.Columns("dgList_percRic").Index,
                     dgListiniPrezzi.Columns("dgList_RicFisso").Index,
                     dgListiniPrezzi.Columns("dgList_sc1").Index,
                     dgListiniPrezzi.Columns("dgList_sc2").Index,
                     dgListiniPrezzi.Columns("dgList_sc3").Index}).Contains(e.ColumnIndex) Then
                ' Other columns, such as the IDs, the check boxes and dgList_Prz4Dec, keep
                ' whatever was typed.
                Return
            End If

            ' Gestione del caso stringa vuota
            If valoreCella = "" Then
                ' A cleared cell becomes zero rather than staying empty, so later Decimal
                ' conversions in the save routines get a number.
                cell.Value = FormatNumber(0D, ModSQL_TabParametri.SQL_intNumDecPrz)
                Return
            End If

            ' Pulizia e gestione dei caratteri errati
            If VerificaCaratteriErratiInCellaNumerica(valoreCella) Then
                ' Se la stringa contiene caratteri errati, resetta a 0
                cell.Value = FormatNumber(0D, ModSQL_TabParametri.SQL_intNumDecPrz)
                ' For example "12-" (minus not at the start) or ",5" (leading separator) become
                ' zero here.
                Return
            End If

            ' Tentativo di conversione della stringa in un formato valido
            Dim valoreNumerico As Decimal
            ' When the text holds no comma, periods are turned into commas before parsing with the
            ' current culture, so under a comma-decimal culture "12.5" is read as 12.5 and, with
            ' SQL_intNumDecPrz = 2, is shown as "12,50"; otherwise the text is parsed as it is.
            If Not Decimal.TryParse(If(valoreCella.Contains(","), valoreCella, valoreCella.Replace(".", ",")), valoreNumerico) Then
                ' A string that passes the character check can still fail here, e.g. "1,000.5"
                ' with a period after the comma, or "--1"; both end up as zero.
                valoreNumerico = 0D ' Valore di fallback
            End If

            ' Aggiorna il valore della cella con il formato corretto
            cell.Value = FormatNumber(valoreNumerico, ModSQL_TabParametri.SQL_intNumDecPrz)

        Catch ex As Exception
            ' Any exception is reported to the user and the cell keeps the value it had at that
            ' point.
            MessageBox.Show("Errore in CellEndEdit: " & ex.Message, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Also declared with Handles dgListiniPrezzi.CellEndEdit, so it runs on the same event as the
    ''' handler above; it uses the grid's CurrentCell rather than the event arguments.
    ''' </summary>
    Private Sub old_dgListiniPrezzi_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgListiniPrezzi.CellEndEdit
        Try
            If dgListiniPrezzi.Rows.Count = 0 Then Exit Sub
            Dim CelCorrente As System.Windows.Forms.DataGridViewCell
            Dim pos As Integer
            Dim ValCella As String
            Dim RigaCella As Integer
            'Ricaviamo la cella che ha determinato l'evento e la riga in cui essa si trova
            CelCorrente = dgListiniPrezzi.CurrentCell
            pos = CelCorrente.ColumnIndex
            ' The cell value is implicitly converted to String; a DBNull value raises an exception
            ' that the empty Catch discards.
            ValCella = CelCorrente.Value
            RigaCella = CelCorrente.RowIndex

            ' --- Aggiornamento campi nel datagrid della form ---------------------------------------
            If pos = dgListiniPrezzi.Rows(RigaCella).Cells("dgList_Prezzo").ColumnIndex _
            Or pos = dgListiniPrezzi.Rows(RigaCella).Cells("dgList_PrezzoIvato").ColumnIndex _
            Or pos = dgListiniPrezzi.Rows(RigaCella).Cells("dgList_percRic").ColumnIndex _
            Or pos = dgListiniPrezzi.Rows(RigaCella).Cells("dgList_RicFisso").ColumnIndex _
            Or pos = dgListiniPrezzi.Rows(RigaCella).Cells("dgList_sc1").ColumnIndex _
            Or pos = dgListiniPrezzi.Rows(RigaCella).Cells("dgList_sc2").ColumnIndex _
            Or pos = dgListiniPrezzi.Rows(RigaCella).Cells("dgList_sc3").ColumnIndex Then


                ' Empty or invalid input in one of the seven price columns is replaced with the
                ' formatted text of txtValoreCella; valid input is left as typed.
                If VerificaLunghezzaNulla.Len2(ValCella) = 0 Then
                    dgListiniPrezzi.Item(pos, RigaCella).Value = FormatNumber(txtValoreCella.Text, ModSQL_TabParametri.SQL_intNumDecPrz)
                Else
                    If VerificaCaratteriErratiInCellaNumerica(ValCella) = True Then
                        dgListiniPrezzi.Item(pos, RigaCella).Value = FormatNumber(txtValoreCella.Text, ModSQL_TabParametri.SQL_intNumDecPrz)
                    End If
                End If

            End If

            '------ Aggiornamento campi nel datagrid della form

        Catch ex As Exception
        End Try
    End Sub
    'Aggiornamento listino prezzo ivato
    Private Sub opzInsPrzIvato_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opzInsPrzIvato.Click
        ' stato simply mirrors Checked; it is the value saved for this check box, keyed by control
        ' name and form name.
        Dim stato As Boolean
        If opzInsPrzIvato.Checked = True Then
            stato = True
        Else
            stato = False
        End If
        ' Stores the check box state through Mod_CreaFileConfig so the option can be restored for
        ' this form.
        Call Mod_CreaFileConfig._Agg_StatoCheckBox("opzInsPrzIvato", Me.Name, stato)

    End Sub
    '-----------mostra o nasconde la colonna del prezzo ivato al cambio dell'opzione di inserimento prezzo -------------------------------------
    Private Sub opzInsPrzIvato_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles opzInsPrzIvato.CheckedChanged
        ' Only the visibility of the VAT-inclusive price column depends on the option; its values
        ' are still read and saved by the other routines.
        If opzInsPrzIvato.Checked = True Then
            dgListiniPrezzi.Columns("dgList_PrezzoIvato").Visible = True
        Else
            dgListiniPrezzi.Columns("dgList_PrezzoIvato").Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Returns True when the text is NOT an acceptable number: only digits, ',', '.' and '-' are
    ''' allowed, with no leading separator, a minus only at the start, and at most one comma and one
    ''' period.
    ''' </summary>
    Public Function VerificaCaratteriErratiInCellaNumerica(ByVal valoreCella As String) As Boolean
        ' Controlla che 'valoreCella' non sia nothing
        If valoreCella Is Nothing Then
            ' A Nothing string counts as invalid, unlike an empty one.
            Return True ' Considera errore se la stringa è nulla
        End If

        ' Trim per eliminare spazi iniziali e finali
        valoreCella = valoreCella.Trim()

        ' Empty or blank text is accepted here; callers that need a number handle the empty case
        ' themselves, as dgListiniPrezzi_CellEndEdit does before calling.
        If valoreCella = "" Then Return False ' Consenti una cella vuota senza errore

        ' Each failed rule adds to the counter and the result only checks that it is above zero,
        ' so several faults give the same answer as one.
        Dim cntErr As Integer = 0
        Dim valoreStringa As String = valoreCella

        ' Controlla caratteri non validi
        For Each carattere As Char In valoreStringa
            ' Any character other than a digit, comma, period or minus, including inner spaces,
            ' letters or currency symbols, is counted as an error.
            If Not (Char.IsDigit(carattere) Or carattere = ","c Or carattere = "."c Or carattere = "-"c) Then
                cntErr += 1
            End If
        Next

        ' Verifica che la stringa non inizi con un separatore decimale
        If valoreStringa.StartsWith(",") OrElse valoreStringa.StartsWith(".") Then
            cntErr += 1
        End If

        ' Verifica che il segno meno sia presente solo all'inizio
        If valoreStringa.Contains("-") AndAlso Not valoreStringa.StartsWith("-") Then
            ' "-5" passes, while "5-" or "1-2" fail; "--5" passes this rule because it starts with
            ' a minus, and is rejected later by Decimal.TryParse.
            cntErr += 1
        End If
        ' Controlla se ci sono più separatori decimali
        If valoreStringa.Count(Function(c) c = ","c) > 1 Then
            ' Comma and period are counted separately, so "1,2.3" passes both checks and only
            ' fails when dgListiniPrezzi_CellEndEdit turns it into "1,2,3" for parsing.
            cntErr += 1
        End If
        If valoreStringa.Count(Function(c) c = "."c) > 1 Then
            cntErr += 1
        End If

        Return cntErr > 0
    End Function

    ''' <summary>
    ''' Older validation still shown; unlike VerificaCaratteriErratiInCellaNumerica it rejects a
    ''' minus sign and only counts commas for the multiple-separator check.
    ''' </summary>
    Public Function old_VerificaCaratteriErratiInCellaNumerica(ByVal valoreCella As String) As Boolean
        Dim car As String = Nothing
        Dim cntErr As Integer

        For car1 As Integer = 0 To valoreCella.Length - 1
            car = valoreCella(car1)
            'Verifica che i caratteri presenti nella stringa siano numerici
            If car <> "," And car <> "." Then
                ' Char.IsNumber accepts any Unicode numeric character, so a '-' sign is counted as
                ' an error here.
                If Not Char.IsNumber(car) Then
                    cntErr += 1
                End If
            End If
        Next

        'Controlla se la stringa ha solo il "." o la "," sola
        If valoreCella.Length = 0 And valoreCella = "." Or valoreCella = "," Then cntErr += 1

        'Controlla se nella stringa numerica sono presenti più di un separatore decimale (virgola)
        If valoreCella.Length > 0 Then If ContaCarattereInStringa(valoreCella, ",") > 1 Then cntErr += 1

        If cntErr > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Function ContaCarattereInStringa(ByVal stringa, ByVal CarattereDaContare) As Integer
        ' Split produces one more piece than there are separators, so UBound gives the count:
        ' "1,2,3" splits into three parts, UBound 2, meaning two commas.
        Return UBound(Split(stringa, CarattereDaContare))
    End Function
    '-------------------------Registra il prezzo in tutti i listini prezzi------------------------------------------------------------------
    Public Sub RegistraPrezziListino(ByVal intIDArt As Integer, _
                                     ByVal intIDCodIva As Integer)
        ' Inserts one TabListiniPrezzi row per enabled price list for the article, taking values
        ' from the grid where a row exists for that position and using zero prices for the rest.
        Dim conta_dgListiniPrezzi As Integer = dgListiniPrezzi.RowCount
        Dim intIDList As Integer
        Dim pubAggAutomPrzBase As Boolean
        Dim dcmPrzDec As Decimal
        Dim pubPercRic As Decimal
        Dim pubImportoFisso As Decimal
        Dim pubSC1 As Single
        Dim pubSC2 As Single
        Dim pubSC3 As Single
        Dim dcmPrzIvato As Decimal
        Dim intIndPrzBase As Integer
        Dim BlnPrzBaseSel As Boolean
        Dim pubPercIva As Decimal
        Dim blnPubblicaArtDaCat As Boolean = False
        ' The loop bound is the number of enabled price lists, not the grid row count; grid rows
        ' beyond that count are not saved.
        Dim ContRecListini As Integer = SQL_ContaRecord_TabListiniDescrizione("AND abilitato = 'True'")
        Dim i As Integer

        '---Registra il prezzo in tutti i listini prezzi-------------------------------------------------------------------------
        For i = 0 To ContRecListini - 1
            ' Grid row i is paired with the i-th enabled list by position; with 3 enabled lists
            ' and a 2-row grid, rows 0 and 1 come from the grid and list id 3 is inserted with
            ' zero prices.
            If i < conta_dgListiniPrezzi Then
                intIDList = dgListiniPrezzi.Item("dgList_IDListino", i).Value
                dcmPrzDec = dgListiniPrezzi.Item("dgList_Prz4Dec", i).Value
                dcmPrzIvato = dgListiniPrezzi.Item("dgList_PrezzoIvato", i).Value
                ' The VAT code argument is overwritten with the row's own code, and that value is
                ' kept for any later lists past the end of the grid.
                intIDCodIva = dgListiniPrezzi.Item("IDCodIvaListino", i).Value
                BlnPrzBaseSel = Convert.ToBoolean(dgListiniPrezzi.Item("dgList_PrzBaseSel", i).Value)
                ' Markup, fixed markup and discounts are saved only for rows that use a base
                ' price; otherwise they are stored as zero.
                If BlnPrzBaseSel = True Then
                    pubPercRic = dgListiniPrezzi.Item("dgList_percRic", i).Value
                    pubImportoFisso = dgListiniPrezzi.Item("dgList_RicFisso", i).Value
                    pubSC1 = dgListiniPrezzi.Item("dgList_sc1", i).Value
                    pubSC2 = dgListiniPrezzi.Item("dgList_sc2", i).Value
                    pubSC3 = dgListiniPrezzi.Item("dgList_sc3", i).Value
                Else
                    pubPercRic = 0
                    pubImportoFisso = 0
                    pubSC1 = 0
                    pubSC2 = 0
                    pubSC3 = 0
                End If
                pubAggAutomPrzBase = Convert.ToBoolean(dgListiniPrezzi.Item("dgList_AggAutomPrzBase", i).Value)
                intIndPrzBase = dgListiniPrezzi.Item("dgList_IDPrzBase", i).Value
            Else
                ' Without a grid row, the list id is assumed to be i + 1, the position of the
                ' enabled list counted from 1.
                intIDList = i + 1
                dcmPrzDec = 0
                dcmPrzIvato = 0
                pubPercRic = 0
                pubImportoFisso = 0
                pubSC1 = 0
                pubSC2 = 0
                pubSC3 = 0
                ' For lists with no grid row, the auto-update flag comes from the list's own
                ' setting in the list description table.
                pubAggAutomPrzBase = ModSQL_TabListiniDescrizione.VerificaAggAutomDaPrzbase(intIDList)
                intIndPrzBase = 0
                ' Extra lists are inserted as based on a base price, with base index 0 and zero
                ' markups.
                BlnPrzBaseSel = True
            End If

            ' The auto-update flag is the value passed to SQL_INSERTInTabListiniPrezzi in the
            ' pubblicaWEB position.
            Dim pubblicaWEB As Boolean = pubAggAutomPrzBase

            ' The VAT rate is looked up from the row's VAT code and stored with the price.
            pubPercIva = Mod_TabCodiciIva.SQL_RicavaAliqIva(intIDCodIva)

            'Se l'articolo è presente nel listino con indice "intIDList" allora non esegue l'inserimento
            If cl._sqlScalar_int("SELECT COUNT(*) FROM TabListiniPrezzi WHERE " & _
                                 " IDListino = '" & intIDList & "' AND " & _
                                 "IDArticolo = '" & intIDArt & "'", Nothing) = 0 Then

                'Esecuzione comando registrazione prezzo in tutti i listini prezzi---------------------------------------------------
                Call ModSQL_TabListiniPrezzi.SQL_INSERTInTabListiniPrezzi(intIDList, intIDArt, dcmPrzDec, _
                                                          pubPercRic, pubSC1, pubSC2, pubSC3, pubblicaWEB, _
                                                          dcmPrzIvato, intIDCodIva, pubImportoFisso, intIndPrzBase, _
                                                          blnPubblicaArtDaCat, BlnPrzBaseSel, pubPercIva, False)
            End If
        Next
        '----fine----------------------------

    End Sub

    ''' <summary>
    ''' Updates every grid row's values into TabListiniPrezzi for the article, then passes each
    ''' row's VAT-inclusive price to ARTICOLI_POS_VB; unlike RegistraPrezziListino it loops over
    ''' grid rows only and never inserts.
    ''' </summary>
    Public Sub ModificaPrezziListino(ByVal intIDArt As Integer, _
                                     ByVal intIDCodIva As Integer)
        Dim i As Integer = 0
        Dim intIDList As Integer
        Dim pubAggAutomPrzBase As Boolean
        Dim dcmPrzDec As Decimal
        Dim dcmPrzIvato As Decimal
        Dim pubPercRic As Decimal
        Dim pubImportoFisso As Decimal
        Dim pubSC1 As Decimal
        Dim pubSC2 As Decimal
        Dim pubSC3 As Decimal
        Dim intIndPrzBase As Integer
        Dim BlnPrzBaseSel As Boolean
        Dim pubPercIva As Decimal

        ' An empty grid makes the loop end at once without updating anything.
        Do Until i = dgListiniPrezzi.RowCount
            intIDList = dgListiniPrezzi.Item("dgList_IDListino", i).Value
            dcmPrzDec = dgListiniPrezzi.Item("dgList_Prz4Dec", i).Value
            ' Only the VAT-inclusive price, markup percentage and first discount get a DBNull
            ' check; the other numeric cells are converted directly, so a DBNull there raises an
            ' exception.
            If Not IsDBNull(dgListiniPrezzi.Item("dgList_PrezzoIvato", i).Value) Then
                dcmPrzIvato = dgListiniPrezzi.Item("dgList_PrezzoIvato", i).Value
            Else
                dcmPrzIvato = 0
            End If
            intIDCodIva = dgListiniPrezzi.Item("IDCodIvaListino", i).Value
            BlnPrzBaseSel = Convert.ToBoolean(dgListiniPrezzi.Item("dgList_PrzBaseSel", i).Value)
            ' As in RegistraPrezziListino, rows without a selected base price store zero markups
            ' and discounts.
            If BlnPrzBaseSel = True Then
                If Not IsDBNull(dgListiniPrezzi.Item("dgList_percRic", i).Value) Then pubPercRic = Convert.ToDecimal(dgListiniPrezzi.Item("dgList_percRic", i).Value) Else pubPercRic = Convert.ToDecimal(0)
                pubImportoFisso = dgListiniPrezzi.Item("dgList_RicFisso", i).Value
                If Not IsDBNull(dgListiniPrezzi.Item("dgList_sc1", i).Value) Then pubSC1 = Convert.ToDecimal(dgListiniPrezzi.Item("dgList_sc1", i).Value) Else pubSC1 = Convert.ToDecimal(0)
                pubSC2 = Convert.ToDecimal(dgListiniPrezzi.Item("dgList_sc2", i).Value)
                pubSC3 = Convert.ToDecimal(dgListiniPrezzi.Item("dgList_sc3", i).Value)
            Else
                pubPercRic = 0
                pubImportoFisso = 0
                pubSC1 = 0
                pubSC2 = 0
                pubSC3 = 0
            End If
            pubAggAutomPrzBase = Convert.ToBoolean(dgListiniPrezzi.Item("dgList_AggAutomPrzBase", i).Value)
            intIndPrzBase = dgListiniPrezzi.Item("dgList_IDPrzBase", i).Value
            ' Always False in this path.
            Dim CambioDaiGrid As Boolean = False
            pubPercIva = Mod_TabCodiciIva.SQL_RicavaAliqIva(intIDCodIva)

            '---Registra il prezzo in tutti i listini prezzi-------------------------------------------------------------------------
            Dim clausola As String = ("WHERE IDArticolo = '" & intIDArt & "' AND IDListino = '" & intIDList & "'")
            ' The update targets the row that the WHERE clause selects by intIDArt and the row's
            ' list id.
            Call ModSQL_TabListiniPrezzi.SQL_UPDATEInTabListiniPrezzi(intIDList, intIDArticolo, dcmPrzDec, _
                                                      pubPercRic, pubSC1, pubSC2, pubSC3, pubAggAutomPrzBase, _
                                                      dcmPrzIvato, intIDCodIva, pubImportoFisso, _
                                                      intIndPrzBase, CambioDaiGrid, BlnPrzBaseSel, _
                                                      pubPercIva, clausola, False)
            '--------------Elimina dalla tabella tabListiniPrezzi i prezzi dal listino 1 ed uguali al prezzo ivato in ARTICOLI_POS_VB
            Dim dcmPrz As String = Convert.ToString(dcmPrzIvato)
            ' The VAT-inclusive price is turned into text with the current culture's formatting
            ' before it is passed on.
            Call ModSQL_TabListiniPrezzi.AggiornaListiniInARTICOLI_POS_VB(intIDArt, intIDList, dcmPrz)
            '----fine----------------------------
            i = i + 1
        Loop

    End Sub
    ' la formula per calcolare il prezzo scontato è la seguente:
    '   Pr. scontato=prz1-sc1%
    '   poi il dcmPrzIvato è:
    '   dcmPrz ivato= Pr. scontato-sc2%-sc3%
    '   per la cosa qui spiegata il listino viene ricalcolato sempre partendo dal prezzo inserito nella textbox dcmPrz1

    '----------------Aggiorna nomi listini nel datagrid quando viene cambiato qualche nome in tabListiniDescrizione
    Public Sub AggiornaNomiListiniInDatagrid()
        ' Reloads each row's displayed list name from its IDListino, so the grid follows renames
        ' without being rebuilt.
        Dim intIDListino As Integer
        Dim w_dgGrdPrezzi As Integer = 0

        Do Until w_dgGrdPrezzi = dgListiniPrezzi.RowCount
            intIDListino = Convert.ToInt32(dgListiniPrezzi.Item("dgList_IDListino", w_dgGrdPrezzi).Value)
            dgListiniPrezzi.Item("dgList_Listino", w_dgGrdPrezzi).Value = ModSQL_TabListiniDescrizione.RicavaNomeListino(intIDListino)
            w_dgGrdPrezzi = w_dgGrdPrezzi + 1
        Loop

    End Sub

    '------Apre la form per inserimento listino------------------------------------------------------------------------------------------------------------
    Private Sub dgListiniPrezzi_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgListiniPrezzi.CellClick
        ' Opens the price-list settings form for the clicked row when the click lands on the
        ' dgList_GeneraPrezzi button, passing that row's list id, base-price settings, markups,
        ' first discount and VAT code.
        Dim intIDCodIva As Integer
        Dim idList As Integer
        Dim indPrzBase As Integer
        Dim AggAutomDaPrz As Boolean
        Dim RigaCella As Integer
        Dim CelCorrente As Integer
        Dim _strNomeListino As Boolean
        Dim pubPercRic As Decimal
        Dim pubRicFisso As Decimal
        Dim pubSc1 As Single
        Dim blnPrzBaseSel As Boolean
        _strNomeListino = Nothing

        ' With no rows there is no current cell to read.
        If dgListiniPrezzi.Rows.Count = 0 Then Exit Sub

        ' Refreshes the shared intIDArticolo field before the form is opened; a new, unsaved
        ' article gets 0.
        If VerificaLunghezzaNulla.Len2(txtIDArticolo.Text) = 0 Then
            intIDArticolo = 0
        Else
            intIDArticolo = Convert.ToInt32(txtIDArticolo.Text)
        End If

        '-Ricaviamo la cella che ha determinato l'evento e la riga in cui essa si trova---------------
        With dgListiniPrezzi.CurrentCell
            ' The target cell comes from CurrentCell, which the grid sets to the clicked cell
            ' before raising CellClick.
            CelCorrente = .ColumnIndex
            RigaCella = .RowIndex
        End With

        '-Verifica se il click è fatto sulla cella del grid relativa alla generazione prezzi--------------------------
        If CelCorrente = dgListiniPrezzi.Rows(RigaCella).Cells("dgList_GeneraPrezzi").ColumnIndex Then
            ' Convert.ToDecimal and Convert.ToSingle parse the formatted strings left by
            ' dgListiniPrezzi_CellEndEdit using the current culture.
            pubPercRic = Convert.ToDecimal(dgListiniPrezzi.Item("dgList_percRic", RigaCella).Value)
            pubRicFisso = Convert.ToDecimal(dgListiniPrezzi.Item("dgList_RicFisso", RigaCella).Value)
            pubSc1 = Convert.ToSingle(dgListiniPrezzi.Item("dgList_sc1", RigaCella).Value)

            idList = dgListiniPrezzi.Item("dgList_IDListino", RigaCella).Value
            AggAutomDaPrz = Convert.ToBoolean(dgListiniPrezzi.Item("dgList_AggAutomPrzBase", RigaCella).Value)
            indPrzBase = Convert.ToInt32(dgListiniPrezzi.Item("dgList_IDPrzBase", RigaCella).Value)
            blnPrzBaseSel = Convert.ToBoolean(dgListiniPrezzi.Item("dgList_PrzBaseSel", RigaCella).Value)

            intIDCodIva = dgListiniPrezzi.Item("IDCodIvaListino", RigaCella).Value

            ' The button cell must also be selected; the row index is passed too.
            If dgListiniPrezzi.Rows(RigaCella).Cells("dgList_GeneraPrezzi").Selected Then _
                AperturaForm.ApriFormImpostaListino(Me, idList, _strNomeListino, indPrzBase, AggAutomDaPrz, _
                                                    RigaCella, intIDArticolo, intIDCodIva, pubPercRic, pubRicFisso, _
                                                    blnPrzBaseSel, pubSc1)
        End If

    End Sub
    ''' <summary>
    ''' Copies the article's VAT code from cmbCodiceIVA into every grid row whose price list does
    ''' not have AssociaAliquota set; those lists keep their own code.
    ''' </summary>
    Public Sub AggiornaAliquotaInListini()
        Dim IndRowListini As Integer = 0
        Dim idCodIva As Integer
        Dim AssociaAliquota As Boolean
        Dim idList As Integer

        ' With no VAT code chosen the grid is left unchanged.
        If Len(cmbCodiceIVA.Text) = 0 Then
            idCodIva = 0
            Exit Sub
        End If
        ' SelectedValue is implicitly converted to Integer, so the combo must be bound to numeric
        ' VAT code ids.
        idCodIva = cmbCodiceIVA.SelectedValue

        Do Until IndRowListini = dgListiniPrezzi.RowCount
            idList = dgListiniPrezzi.Item("dgList_IDListino", IndRowListini).Value

            ' The flag is the scalar cl.sqlScalar_bit returns for the list filtered on
            ' AssociaAliquota = 'True'.
            AssociaAliquota = cl.sqlScalar_bit("SELECT * FROM TabListiniDescrizione WHERE IDListino ='" & idList & "' AND AssociaAliquota = 'True'")
            If AssociaAliquota = False Then
                dgListiniPrezzi.Item("IDCodIvaListino", IndRowListini).Value = idCodIva
            End If
            IndRowListini += 1
        Loop

    End Sub
    ''' <summary>
    ''' Maps a base-price index to the price it stands for: 0 is the purchase price in
    ''' txtPrzAcq4Dec, DicPrzBase.PrezzoScontato the discounted price in txtPrzSc4Dec, and the
    ''' DicPrzBase.Prezzo1 to Prezzo10 cases read dgList_Prz4Dec from the grid row whose
    ''' dgList_IDListino is the index.
    ''' </summary>
    Public Function RecuperaPrezzoBaseXIndiceBase(ByVal indicePrzBase As Integer) As Decimal
        Dim PrzBase As Decimal
        Dim IndGridPrezzi As Integer
        For Each riga As DataGridViewRow In dgListiniPrezzi.Rows
            If DbInteger(riga.Cells("dgList_IDListino").Value) = indicePrzBase Then IndGridPrezzi = riga.Index
        Next
        Select Case indicePrzBase
            Case 0
                ' Convert.ToDecimal parses with the current culture and throws on empty or
                ' non-numeric text.
                PrzBase = Convert.ToDecimal(txtPrzAcq4Dec.Text)
            Case DicPrzBase.PrezzoScontato
                PrzBase = Convert.ToDecimal(txtPrzSc4Dec.Text)
            Case DicPrzBase.Prezzo1
                PrzBase = dgListiniPrezzi.Item("dgList_Prz4Dec", IndGridPrezzi).Value
            Case DicPrzBase.Prezzo2
                PrzBase = dgListiniPrezzi.Item("dgList_Prz4Dec", IndGridPrezzi).Value
            Case DicPrzBase.Prezzo3
                PrzBase = dgListiniPrezzi.Item("dgList_Prz4Dec", IndGridPrezzi).Value
            Case DicPrzBase.Prezzo4
                PrzBase = dgListiniPrezzi.Item("dgList_Prz4Dec", IndGridPrezzi).Value
            Case DicPrzBase.Prezzo5
                PrzBase = dgListiniPrezzi.Item("dgList_Prz4Dec", IndGridPrezzi).Value
            Case DicPrzBase.Prezzo6
                PrzBase = dgListiniPrezzi.Item("dgList_Prz4Dec", IndGridPrezzi).Value
            Case DicPrzBase.Prezzo7
                PrzBase = dgListiniPrezzi.Item("dgList_Prz4Dec", IndGridPrezzi).Value
            Case DicPrzBase.Prezzo8
                PrzBase = dgListiniPrezzi.Item("dgList_Prz4Dec", IndGridPrezzi).Value
            Case DicPrzBase.Prezzo9
                PrzBase = dgListiniPrezzi.Item("dgList_Prz4Dec", IndGridPrezzi).Value
            Case DicPrzBase.Prezzo10
                PrzBase = dgListiniPrezzi.Item("dgList_Prz4Dec", IndGridPrezzi).Value
        End Select
        ' An index that matches no case returns the Decimal default of 0.
        Return PrzBase

    End Function

    Private Sub LinkApriNomiListini_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)

    End Sub

    '--------------------------Aggionna prezzi dei listini (righe) nel datagrid non salvati nella tabella listiniprezzi------------------------------
    Public Sub AggiornaListiniDaModificaPrzBaseInDatagrid()
        ' Recomputes, in the grid only, the prices of rows that both use a base price and are set
        ' to update automatically, e.g. a row with PrzBaseSel checked but AggAutomPrzBase
        ' unchecked keeps its prices.
        Dim IndGridPrezzi As Integer = 0 'Indice della riga del dgListiniPrezzi che cambierà valore
        Dim PercRic As Decimal 'Variabile usata per memorizzare tab percentuale ricarico
        Dim PrzDec As Decimal
        Dim RicFisso As Decimal
        Dim Sc1 As Decimal
        Dim Sc2 As Decimal
        Dim Sc3 As Decimal
        Dim intIDCodIva As Integer
        Dim PrzDecVal As Decimal
        Do Until IndGridPrezzi = dgListiniPrezzi.RowCount
            If Convert.ToBoolean(dgListiniPrezzi.Item("dgList_PrzBaseSel", IndGridPrezzi).Value) = True Then '---Aggiorna colonna dgListiniPrezzi
                If Convert.ToBoolean(dgListiniPrezzi.Item("dgList_AggAutomPrzBase", IndGridPrezzi).Value) = True Then
                    'Controlla se il prezzo base settato per il listino in esame arriva dal prezzo base dell'articolo inserito nella texbox o da altri prezzi di listino
                    Dim indiceBase As Integer = dgListiniPrezzi.Item("dgList_IDPrzBase", IndGridPrezzi).Value

                    'Legge valori riga
                    If Not IsDBNull(dgListiniPrezzi.Item("dgList_percRic", IndGridPrezzi).Value) Then
                        PercRic = dgListiniPrezzi.Item("dgList_percRic", IndGridPrezzi).Value
                    Else
                        PercRic = 0
                    End If
                    If Not IsDBNull(dgListiniPrezzi.Item("dgList_RicFisso", IndGridPrezzi).Value) Then
                        RicFisso = dgListiniPrezzi.Item("dgList_RicFisso", IndGridPrezzi).Value
                    Else
                        RicFisso = 0
                    End If
                    If Not IsDBNull(dgListiniPrezzi.Item("dgList_sc1", IndGridPrezzi).Value) Then
                        Sc1 = dgListiniPrezzi.Item("dgList_sc1", IndGridPrezzi).Value
                    Else
                        Sc1 = 0
                    End If
                    If Not IsDBNull(dgListiniPrezzi.Item("dgList_sc2", IndGridPrezzi).Value) Then
                        Sc2 = dgListiniPrezzi.Item("dgList_sc2", IndGridPrezzi).Value
                    Else
                        Sc2 = 0
                    End If
                    If Not IsDBNull(dgListiniPrezzi.Item("dgList_sc3", IndGridPrezzi).Value) Then
                        Sc3 = dgListiniPrezzi.Item("dgList_sc3", IndGridPrezzi).Value
                    Else
                        Sc3 = 0
                    End If
                    '-----Recupera modalità di gestione dell'Iva selezionata-------------------------------

                    intIDCodIva = dgListiniPrezzi.Item("IDCodIvaListino", IndGridPrezzi).Value
                    ' A row with no VAT code of its own uses the code selected for the article.
                    If intIDCodIva = 0 Then
                        intIDCodIva = Convert.ToInt32(cmbCodiceIVA.SelectedValue)
                    End If

                    ' The base price is resolved from the row's base index, then
                    ' CalcolaListinoPrezzi applies the row's markups and discounts.
                    PrzDec = CalcolaListinoPrezzi(RecuperaPrezzoBaseXIndiceBase(indiceBase), PercRic, Sc1, Sc2, Sc3, RicFisso)
                    'valore decimale nel dataGrid
                    dgListiniPrezzi.Item("dgList_Prz4Dec", IndGridPrezzi).Value = PrzDec
                    ' prezzoDec mi dice il prezzo scontato senza iva
                    PrzDecVal = PrzDec
                    ' con l'iva il prezzo iva compresa è il seguente
                    Dim prezzoivaNew As Decimal = FormatNumber(CalcoloIVA(PrzDecVal, intIDCodIva), ModSQL_TabParametri.SQL_intNumDecPrz)
                    'questo è il vede sul grid e viene sovrascritto qui:
                    dgListiniPrezzi.Item("dgList_Prezzo", IndGridPrezzi).Value = PrzDecVal
                    'qui scrivo nella griglia il prezzo con l'iva applicata
                    dgListiniPrezzi.Item("dgList_PrezzoIvato", IndGridPrezzi).Value = prezzoivaNew
                End If
                ' The index moves forward on both branches so every row is visited once and the
                ' loop ends at RowCount.
                IndGridPrezzi += 1
            Else
                IndGridPrezzi += 1
            End If
        Loop
        ' Repaints the grid so the values written from code show at once.
        dgListiniPrezzi.Refresh()
    End Sub

    Private Sub txtPrzListinoCostr_Validated(sender As Object, e As EventArgs) Handles txtPrzListinoCostr.Validated
        'ricalcola il prezzo acquisto ivato al cambiare del prezzo

        Call _CalcolaPrzIvato()
        ' Runs after the VAT-inclusive purchase price has been recalculated, so the recalculation
        ' uses the final list price.
        VerificaAggtxtPrzUnitAggiornato()

    End Sub

    Private Sub txtPrzListinoCostruttoreIvato_Validated(sender As Object, e As EventArgs) Handles txtPrzListinoCostruttoreIvato.Validated

        ' Derives the net price from the VAT-inclusive one first, so the comparison that follows
        ' sees the updated txtPrzListinoCostr.
        Call _ScorporaPrzIvato()

        VerificaAggtxtPrzUnitAggiornato()
    End Sub


    '------Aggiorna i prezzi dei listini nel datagrid se il prezzo di listino è cambiato --------------------------------------------------------

    Sub VerificaAggtxtPrzUnitAggiornato()
        ' The text is compared numerically with the last recomputed price, so "10,00" against 10
        ' counts as unchanged and no recalculation happens.
        Dim prezzo As Decimal = If(txtPrzListinoCostr.Text.Trim() = "", 0D, CDec(txtPrzListinoCostr.Text))
        If prezzo <> txtPrzUnitAggiornato Then
            Call AggiornaListiniDaModificaPrzBaseInDatagrid()
            ' Records the new price so the grid is recomputed only once per change.
            txtPrzUnitAggiornato = prezzo
        End If
    End Sub

#End Region


End Class
