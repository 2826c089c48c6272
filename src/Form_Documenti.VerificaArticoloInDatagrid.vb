Imports System.Data.SqlClient
Imports System.Text
Imports Microsoft.VisualBasic.CompilerServices

Partial Public Class Form_Documenti
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Adds qtaDaInserire to the row already holding this article in this warehouse, whatever its
    ''' serial, or inserts a new row. If the chkInsValoriInCella option is on, it can also overwrite
    ''' quantity, prices and discounts with the defaults stored on the ARTICOLI row.
    ''' </summary>
    Public Sub VerificaArticoloInDatagrid(intIDArt As Integer, qtaDaInserire As Single, intIDMag As Integer, ValintIDFornRif As Integer, ValstrFornRif As String)
        'controllo se l'articolo è già presente nel documento, indipendentemente dal num di serie
        Dim selezionaArt As Boolean = _VisStatoCheckBox("chkInsValoriInCella", "selezionaArt")


        Dim qtaAInserire, prezzoOrigineInDatagrid, prezzoIvatoOrigineInDatagrid, Sc1OrigineInDatagrid, Sc2OrigineInDatagrid, Sc3OrigineInDatagrid As Decimal


        Dim NumRigaArtPresente As Integer = 0
        Dim intArtPresente As Integer = 0


        ' RilevaNumRigaArtIns returns the last matching row, or 0 when nothing matches. That is
        ' why the article and warehouse of that row are read back and compared again at the If
        ' below.
        NumRigaArtPresente = RilevaNumRigaArtIns(intIDArt, intIDMag)
        intArtPresente = dgDettagli(nCol_IDarticolo, NumRigaArtPresente).Value
        Dim idMagInRiga As Integer = dgDettagli("colIDMagazzino", NumRigaArtPresente).Value

        'salvataggio valori attuali in griglia, che poi vengono riscritti se abilitato il parametro opz di 
        'inserisci solo valori nella LISTA della setup stampante. Dopo RIECCO x inserire direttamente il Qtà, prezzo, sconti senza aprire setup stampante (al CLICK di prezzi specifici)
        prezzoOrigineInDatagrid = dgDettagli(nCol_PrzUnit4dec, NumRigaArtPresente).Value
        prezzoIvatoOrigineInDatagrid = dgDettagli(ncol_PrzIvaIncl, NumRigaArtPresente).Value
        Sc1OrigineInDatagrid = dgDettagli(nCol_Sconto1, NumRigaArtPresente).Value
        Sc2OrigineInDatagrid = dgDettagli(nCol_Sconto2, NumRigaArtPresente).Value
        Sc3OrigineInDatagrid = dgDettagli(nCol_Sconto3, NumRigaArtPresente).Value


        ' Both article and warehouse must match. A row with the same article but a different
        ' warehouse is left alone, and the new quantity goes on a row of its own.
        If intIDArt = intArtPresente And intIDMag = idMagInRiga Then '***controllo anche il Mag altrimenti, se ho sottoscorta Mag.2 e l'articolo con stessa giacenza è nel Mag.1 lo aggiunge sulla riga del Mag.1
            ' Worked example: a row with quantity 2 plus qtaDaInserire 1 gives 3. That value is
            ' written at once, so it stays in place even if ARTICOLI returns no row and the loop
            ' below never runs.
            qtaAInserire = dgDettagli(nCol_Quantità, NumRigaArtPresente).Value
            'aumento valore Qtà del valore inserito,(che x attuale è 1 o altro num selezionato dall'utente)
            qtaAInserire = qtaAInserire + qtaDaInserire
            dgDettagli(nCol_Quantità, NumRigaArtPresente).Value = qtaAInserire

            ' The stock-movement flag of the row is reset to match opzMovimentaMagazzino every
            ' time quantity is added, not only when the row is created.
            If opzMovimentaMagazzino.Checked = True Then
                dgDettagli(nCol_ScaricaMagazzino, NumRigaArtPresente).Value = True
            Else
                dgDettagli(nCol_ScaricaMagazzino, NumRigaArtPresente).Value = False
            End If


            ' PARTE SELEZIONA IN SETUP PRINT x SOSTITUIRE VALORI NUOVI ALLE CELLE IN GRIGLIA
            Dim sql As String = "SELECT " & Col_InsQtà & ", " & Col_InsPrzImp & ", " & Col_InsPrzIvato & ", " & Col_InsSc1 & ", " & Col_InsSc2 & ", " & Col_InsSc3 & " FROM ARTICOLI WHERE IDArticolo = '" & intIDArt & "'"
            Dim cmd As SqlCommand = cl._command_for_SqlDataReader(sql)


            ' Note: Mentre connection implementa IDisposable, const_lettura No!
            '        Il Lettore deve essere esplicitamente chiuso o distrutto.
            Using readerValuesInsArt As SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            'estraggo valori inseriti come default nella tabella Articoli
            While readerValuesInsArt.Read


                ' Defaults replace grid values only when this option is on. With it off, the loop
                ' just writes back the quantity and the values saved above.
                If selezionaArt = True Then
                    Dim ValQtaAInserire As Decimal
                    If readerValuesInsArt.Item(Col_InsQtà) Is DBNull.Value Then
                        ValQtaAInserire = 0
                    Else
                        ValQtaAInserire = readerValuesInsArt.Item(Col_InsQtà)
                    End If

                    ' A zero or null default keeps the summed quantity. A non-zero default
                    ' replaces it instead of adding to it: with a grid quantity of 3 and a default
                    ' of 5, the row ends at 5, not 8.
                    If ValQtaAInserire <> 0 Then
                        qtaAInserire = ValQtaAInserire
                    End If



                    Dim ValPrezzoOrigineInDatagrid As Decimal
                    If readerValuesInsArt.Item(Col_InsPrzImp) Is DBNull.Value Then
                        ValPrezzoOrigineInDatagrid = 0
                    Else
                        ValPrezzoOrigineInDatagrid = readerValuesInsArt.Item(Col_InsPrzImp)
                    End If
                    ' The same rule holds for each price and discount: only a non-zero default
                    ' overrides the value saved from the grid.
                    If ValPrezzoOrigineInDatagrid <> 0 Then
                        prezzoOrigineInDatagrid = ValPrezzoOrigineInDatagrid
                    End If

                    Dim ValPrezzoIvatoOrigineInDatagrid As Decimal
                    If readerValuesInsArt.Item(Col_InsPrzIvato) Is DBNull.Value Then
                        ValPrezzoIvatoOrigineInDatagrid = 0
                    Else
                        ValPrezzoIvatoOrigineInDatagrid = readerValuesInsArt.Item(Col_InsPrzIvato)
                    End If
                    If ValPrezzoIvatoOrigineInDatagrid <> 0 Then
                        prezzoIvatoOrigineInDatagrid = ValPrezzoIvatoOrigineInDatagrid
                    End If



                    Dim ValScontoOrigineInDatagrid1 As Decimal
                    If readerValuesInsArt.Item(Col_InsSc1) Is DBNull.Value Then
                        ValScontoOrigineInDatagrid1 = 0
                    Else
                        ValScontoOrigineInDatagrid1 = readerValuesInsArt.Item(Col_InsSc1)
                    End If
                    If ValScontoOrigineInDatagrid1 <> 0 Then
                        Sc1OrigineInDatagrid = ValScontoOrigineInDatagrid1
                    End If

                    Dim ValScontoOrigineInDatagrid2 As Decimal
                    If readerValuesInsArt.Item(Col_InsSc2) Is DBNull.Value Then
                        ValScontoOrigineInDatagrid2 = 0
                    Else
                        ValScontoOrigineInDatagrid2 = readerValuesInsArt.Item(Col_InsSc2)
                    End If
                    If ValScontoOrigineInDatagrid2 <> 0 Then
                        Sc2OrigineInDatagrid = ValScontoOrigineInDatagrid2
                    End If

                    Dim ValScontoOrigineInDatagrid3 As Decimal
                    If readerValuesInsArt.Item(Col_InsSc3) Is DBNull.Value Then
                        ValScontoOrigineInDatagrid3 = 0
                    Else
                        ValScontoOrigineInDatagrid3 = readerValuesInsArt.Item(Col_InsSc3)
                    End If
                    If ValScontoOrigineInDatagrid3 <> 0 Then
                        Sc3OrigineInDatagrid = ValScontoOrigineInDatagrid3
                    End If


                End If


                ' The quantity goes back into the cell as text, while the prices and discounts are
                ' written as Decimal.
                dgDettagli(nCol_Quantità, NumRigaArtPresente).Value = Convert.ToString(qtaAInserire)
                dgDettagli(nCol_PrzUnit4dec, NumRigaArtPresente).Value = prezzoOrigineInDatagrid
                ' Both the 4-decimal unit price column and the price-without-VAT column receive
                ' the same value.
                dgDettagli(nCol_PrzIvaEscl, NumRigaArtPresente).Value = prezzoOrigineInDatagrid
                dgDettagli(ncol_PrzIvaIncl, NumRigaArtPresente).Value = prezzoIvatoOrigineInDatagrid
                dgDettagli(nCol_Sconto1, NumRigaArtPresente).Value = Sc1OrigineInDatagrid
                dgDettagli(nCol_Sconto2, NumRigaArtPresente).Value = Sc2OrigineInDatagrid
                dgDettagli(nCol_Sconto3, NumRigaArtPresente).Value = Sc3OrigineInDatagrid
            End While
            End Using

            ' The row is selected and recalculated only after every cell is written, so
            ' CalcoliInDettagli works from the final quantity, prices and discounts.
            SelezionaRigaInserita(NumRigaArtPresente)
            CalcoliInDettagli(NumRigaArtPresente)

            Exit Sub
        Else

            ' No matching row exists, so a new row is created with only quantity, warehouse,
            ' article and reference supplier. The serial, lot dates and the other fields are left
            ' empty.
            InserisciArticoloInRiga(qtaDaInserire, intIDMag, intIDArt, Nothing, Nothing, 0, 0, Nothing, Nothing, ValintIDFornRif, ValstrFornRif, Nothing)

        End If

    End Sub
    ''' <summary>
    ''' Scans every grid row and keeps the index of the last one whose article ID and warehouse both
    ''' match. It returns 0 when nothing matches, so callers cannot tell row 0 from no match without
    ''' checking that row.
    ''' </summary>
    Public Function RilevaNumRigaArtIns(intArt As Integer, intIDMag As Integer) As Object
        Dim nRigaArtPresente As Integer = 0


        Dim intArtPresente As Integer



        For NumRigaPrec As Integer = 0 To dgDettagli.RowCount - 1


            ' Convert.ToInt32 turns a Nothing cell into 0, so empty rows never match a real
            ' article ID.
            intArtPresente = System.Convert.ToInt32(dgDettagli.Item(nCol_IDarticolo, NumRigaPrec).Value)

            Dim idMagInRiga As Integer = System.Convert.ToInt32(dgDettagli.Item("colIDMagazzino", NumRigaPrec).Value)
            'ciclo e confronto gli ID articolo presenti in Dgdettagli con l'ultimo inserito. Se presente e anche stesso magazzino, allora volorizzo int Art presente col num progr. riga art.

            If intArt = intArtPresente And intIDMag = idMagInRiga Then
                nRigaArtPresente = NumRigaPrec
            End If
        Next

        Return nRigaArtPresente
    End Function
    ''' <summary>
    ''' Adds a lot or serial line. It looks for a row with the same article, warehouse and serial,
    ''' and raises its quantity, or inserts a new row. Type 2 articles also need matching lot dates
    ''' and supplier; type 3 asks for confirmation before adding a serial already present.
    ''' </summary>
    Public Sub VerificaArticoloSerialeLottoInDatagrid(intIDArt As Integer,
                                                  qtaDaInserire As Decimal,
                                                  intIDMag As Integer,
                                                  strNumSerialeLotto As String,
                                                  valoreDataScad As Object,
                                                  intIDTipologiaArt As Integer,
                                                  intIDTipo_Doc As Integer,
                                                  ValintIDFornRif As Integer,
                                                  ValstrFornRif As String,
                                                  valoreDataProdLotto As Object)

        Try
            ' Guard clauses stop early on article 0 or a quantity of zero or less, before the grid
            ' is touched.
            If intIDArt = 0 Then
                MessageBox.Show("Impossibile verificare il lotto/seriale: articolo non valido.",
                            "Evralix",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Warning)
                Exit Sub
            End If

            If qtaDaInserire <= 0 Then
                MessageBox.Show("La quantità da inserire non è valida.",
                            "Evralix",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' Both lot dates become nullable values, so an absent date can be compared and written
            ' as "no date" later.
            Dim dataScadutaDaScaricare As Date? =
            Mod_SqlDataHelper.ToNullableDate(valoreDataScad)

            Dim dtProdLottoDaCaricare As Date? =
            Mod_SqlDataHelper.ToNullableDate(valoreDataProdLotto)

            ' The serial is trimmed here and also trimmed on each row below, so surrounding spaces
            ' never stop a match.
            Dim strSeriale As String =
            Mod_SqlDataHelper.SafeText(strNumSerialeLotto).Trim()

            Dim rigaTrovata As Integer = -1

            ' Unlike RilevaNumRigaArtIns, this search stops at the first match and skips the
            ' grid's new-row placeholder.
            For Each rigaCorrente As DataGridViewRow In dgDettagli.Rows

                If rigaCorrente Is Nothing OrElse rigaCorrente.IsNewRow Then
                    Continue For
                End If

                Dim idArticoloCorrente As Integer =
                CInt(Mod_SqlDataHelper.DbDecimal(rigaCorrente.Cells(nCol_IDarticolo).Value))

                Dim idMagazzinoCorrente As Integer =
                CInt(Mod_SqlDataHelper.DbDecimal(rigaCorrente.Cells("colIDMagazzino").Value))

                Dim serialeCorrente As String =
                Mod_SqlDataHelper.SafeText(rigaCorrente.Cells(ncol_SerialeLotto).Value).Trim()

                ' The serial comparison ignores case, so "ab1" and "AB1" count as the same lot or
                ' serial.
                If idArticoloCorrente = intIDArt AndAlso
               idMagazzinoCorrente = intIDMag AndAlso
               String.Equals(serialeCorrente, strSeriale, StringComparison.OrdinalIgnoreCase) Then

                    ' For type 2 articles the first row with the same article and serial may still
                    ' be a different lot. Its expiry date, production date and supplier must also
                    ' agree, or the search moves on to later rows.
                    If intIDTipologiaArt = 2 Then
                        Dim dataScadutaGiaPresente As Date? =
                        Mod_SqlDataHelper.ToNullableDate(rigaCorrente.Cells(ncol_DataScadLotto).Value)

                        Dim dataProdLottoGiaPresente As Date? =
                        Mod_SqlDataHelper.ToNullableDate(rigaCorrente.Cells(nCol_DataProdLotto).Value)

                        Dim idFornRifGiaPresente As Integer =
                        CInt(Mod_SqlDataHelper.DbDecimal(rigaCorrente.Cells(ncol_IdFornRif).Value))

                        Dim stessaDataScad As Boolean = False

                        ' Two missing dates count as equal, a date against a missing date counts
                        ' as different, and two dates are compared by day only, ignoring the time
                        ' of day.
                        If dataScadutaGiaPresente Is Nothing AndAlso dataScadutaDaScaricare Is Nothing Then
                            stessaDataScad = True
                        ElseIf dataScadutaGiaPresente IsNot Nothing AndAlso dataScadutaDaScaricare IsNot Nothing Then
                            stessaDataScad =
                            dataScadutaGiaPresente.Value.Date = dataScadutaDaScaricare.Value.Date
                        End If

                        Dim stessaDataProdLotto As Boolean = False

                        If dataProdLottoGiaPresente Is Nothing AndAlso dtProdLottoDaCaricare Is Nothing Then
                            stessaDataProdLotto = True
                        ElseIf dataProdLottoGiaPresente IsNot Nothing AndAlso dtProdLottoDaCaricare IsNot Nothing Then
                            stessaDataProdLotto =
                            dataProdLottoGiaPresente.Value.Date = dtProdLottoDaCaricare.Value.Date
                        End If

                        ' Only when all three checks hold is the row taken. Otherwise Continue For
                        ' keeps looking, and if nothing else matches a separate row is inserted
                        ' for this lot.
                        If stessaDataScad AndAlso
                       stessaDataProdLotto AndAlso
                       idFornRifGiaPresente = ValintIDFornRif Then

                            rigaTrovata = rigaCorrente.Index
                            Exit For
                        Else
                            Continue For
                        End If

                    Else
                        ' Any other article type takes the first row with the same article,
                        ' warehouse and serial, without comparing dates or supplier.
                        rigaTrovata = rigaCorrente.Index
                        Exit For
                    End If

                End If

            Next

            If rigaTrovata >= 0 Then

                Dim qtaPresente As Decimal =
                Mod_SqlDataHelper.DbDecimal(dgDettagli.Item(nCol_Quantità, rigaTrovata).Value)

                ' Worked example: a type 2 row with quantity 4 plus qtaDaInserire 2 becomes 6. For
                ' type 3 the same sum happens only after the user answers Yes, and a No leaves the
                ' grid untouched.
                If intIDTipologiaArt = 2 Then
                    qtaPresente += qtaDaInserire

                ElseIf intIDTipologiaArt = 3 Then

                    If MessageBox.Show(
                    "Seriale caricato più di una volta." & vbCrLf & "Vuoi procedere comunque?",
                    My.Application.Info.Title,
                    MessageBoxButtons.YesNo,
                    MessageBoxIcon.Question) = DialogResult.Yes Then

                        qtaPresente += qtaDaInserire
                    Else
                        Exit Sub
                    End If

                Else
                    qtaPresente += qtaDaInserire
                End If

                dgDettagli.Item(nCol_Quantità, rigaTrovata).Value = qtaPresente

                If opzMovimentaMagazzino.Checked = True Then
                    dgDettagli.Item(nCol_ScaricaMagazzino, rigaTrovata).Value = True
                Else
                    dgDettagli.Item(nCol_ScaricaMagazzino, rigaTrovata).Value = False
                End If

                ' The matched row is overwritten with the new serial, dates and supplier. A
                ' missing date is written as an empty string rather than left as it was.
                dgDettagli.Item(ncol_SerialeLotto, rigaTrovata).Value = strSeriale

                If dataScadutaDaScaricare.HasValue Then
                    dgDettagli.Item(ncol_DataScadLotto, rigaTrovata).Value = dataScadutaDaScaricare.Value
                Else
                    dgDettagli.Item(ncol_DataScadLotto, rigaTrovata).Value = ""
                End If

                If dtProdLottoDaCaricare.HasValue Then
                    dgDettagli.Item(nCol_DataProdLotto, rigaTrovata).Value = dtProdLottoDaCaricare.Value
                Else
                    dgDettagli.Item(nCol_DataProdLotto, rigaTrovata).Value = ""
                End If

                dgDettagli.Item(ncol_IdFornRif, rigaTrovata).Value = ValintIDFornRif
                dgDettagli.Item(ncol_NomeFornRif, rigaTrovata).Value =
                Mod_SqlDataHelper.SafeText(ValstrFornRif)

                ' The stock shown on the row is computed again for this exact article, warehouse,
                ' serial, lot dates and supplier, so it reflects the lot being added.
                dgDettagli.Item(ncol_Giacenza, rigaTrovata).Value =
                SQL_RicavaGiacenzaArticoloPerTipologiaArt(intIDArt,
                                                      intIDMag,
                                                      intIDTipologiaArt,
                                                      "",
                                                      "",
                                                      strSeriale,
                                                      dataScadutaDaScaricare,
                                                      dtProdLottoDaCaricare,
                                                      ValintIDFornRif,
                                                      0)
                SelezionaRigaInserita(rigaTrovata)
                CalcoliInDettagli(rigaTrovata)

            Else
                ' With no match, a new row is created that carries the trimmed serial, both lot
                ' dates and the supplier name passed through SafeText.
                InserisciArticoloInRiga(qtaDaInserire,
                                    intIDMag,
                                    intIDArt,
                                    strSeriale,
                                    dataScadutaDaScaricare,
                                    0,
                                    0,
                                    "",
                                    "",
                                    ValintIDFornRif,
                                    Mod_SqlDataHelper.SafeText(ValstrFornRif),
                                    dtProdLottoDaCaricare)
            End If

        Catch ex As Exception
            MessageBox.Show("Si è verificato un errore durante la verifica del lotto/seriale nella griglia documento." & Environment.NewLine & Environment.NewLine &
                        "ID articolo: " & intIDArt.ToString() & Environment.NewLine &
                        "ID magazzino: " & intIDMag.ToString() & Environment.NewLine &
                        "Seriale/Lotto: " & Mod_SqlDataHelper.SafeText(strNumSerialeLotto) & Environment.NewLine &
                        "Dettaglio tecnico: " & ex.Message,
                        "Evralix",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Error)

            Exit Sub
        End Try


    End Sub
    ''' <summary>
    ''' Returns the last row where article, warehouse and serial text all match, or 0 when none do.
    ''' The serial is compared with the plain equals operator, without the trimming or case folding
    ''' used in VerificaArticoloSerialeLottoInDatagrid.
    ''' </summary>
    Public Function RilevaNumRigaArtSerialeLottoIns(intArt As Integer, intIDMag As Integer, strnumSerialeLotto As String) As Object
        Dim nRigaArtPresente As Integer = 0


        Dim intArtPresente, IDMagInGriglia As Integer


        Dim strnumSerialeLottoInGriglia As String

        For NumRigaPrec As Integer = 0 To dgDettagli.RowCount - 1

            intArtPresente = System.Convert.ToInt32(dgDettagli.Item(nCol_IDarticolo, NumRigaPrec).Value)
            IDMagInGriglia = System.Convert.ToInt32(dgDettagli.Item("colIDMagazzino", NumRigaPrec).Value)
            strnumSerialeLottoInGriglia = dgDettagli.Item(ncol_SerialeLotto, NumRigaPrec).Value

            'ciclo e confronto gli ID articolo presenti in Dgdettagli con l'ultimo inserito. Se presente e anche stesso magazzino, allora volorizzo int Art presente col num progr. riga art.
            If intArt = intArtPresente And intIDMag = IDMagInGriglia And strnumSerialeLotto = strnumSerialeLottoInGriglia Then
                nRigaArtPresente = NumRigaPrec
            End If
        Next

        Return nRigaArtPresente
    End Function

    Private Sub TabPageDocInclusi_Click(sender As Object, e As EventArgs) Handles TabPageDocInclusi.Click

    End Sub


    Private Sub btnAnteprimaStampa_Click(sender As Object, e As EventArgs) Handles btnAnteprimaStampa.Click

        ' When the report setting named here is on, the user chooses between preprinted forms and
        ' the default preview. Otherwise the default preview opens straight away.
        Dim stampaOlimp As Boolean = _StampaTipoReport("Garnelix")

        If stampaOlimp = True Then

            Dim dialogResult = MessageBox.Show("Eseguire l'anteprima per il tipo di stampa: moduli prestampati?", "Info stampa", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If dialogResult = System.Windows.Forms.DialogResult.Yes Then
                StampaSuFoglioPrestampato()
            Else
                StampaAnteprimaPredef()
            End If

        Else
            StampaAnteprimaPredef()
        End If




    End Sub
    ''' <summary>
    ''' Opens frmPrint modally for a saved document. The form gets the document type, the invoice
    ''' type and a dataset of the document lines built by DSDettaglioDoc.
    ''' </summary>
    Public Sub StampaSuFoglioPrestampato()

        Dim inIDDoc As Integer = System.Convert.ToInt32(txtIDDoc.Text)
        '***STAMPA
        If inIDDoc = 0 Then
            MessageBoxAutoClose.Show("Registrare prima il documento!", "attenzione")
            Exit Sub
        Else

            ' Blocks printing when the taxable total stored for the document differs from
            ' txtTotImponibile, meaning there are edits not yet saved. Any exception from the
            ' query or the conversion is ignored, and printing then goes ahead.
            Try
                If cl._sqlScalar_dec("Select TotaleImponibile from TabDocumenti WHERE IDDocumento = '" & inIDDoc & "'") <> Convert.ToDecimal(txtTotImponibile.Text) Then
                    MessageBoxAutoClose.Show("Modificare prima il documento!", "attenzione")
                    Exit Sub
                End If
            Catch ex As Exception

            End Try

            Dim openPrint As New frmPrint() With {
                .Owner = Me,
                .intIDDoc = inIDDoc,
                .intIDTipoDoc = intTipoDocumento,
                .strTipoFattura = strTipoFatt,
                .dsDettgaliDOc = DSDettaglioDoc(inIDDoc)
            }
            openPrint.ShowDialog()


        End If

    End Sub
    ''' <summary>
    ''' Default preview: after the same save and total checks, it calls the preview routine that
    ''' matches intTipoDocumento.
    ''' </summary>
    Public Sub StampaAnteprimaPredef()
        'stampa anteprima


        Dim inIDDoc As Integer = System.Convert.ToInt32(txtIDDoc.Text)

        ' Only the two failing checks return early. When both pass, execution leaves the If block
        ' and continues into the Select Case below.
        If inIDDoc = 0 Then
            MessageBoxAutoClose.Show("Registrare prima il documento!", "attenzione")
            Exit Sub
        Else

            Try
                If cl._sqlScalar_dec("Select TotaleImponibile from TabDocumenti WHERE IDDocumento = '" & inIDDoc & "'") <> Convert.ToDecimal(txtTotImponibile.Text) Then
                    MessageBoxAutoClose.Show("Modificare prima il documento!", "attenzione")
                    Exit Sub
                End If
            Catch ex As Exception

            End Try
        End If

        Dim categoria As String = dgDettagli.Columns("categoria").Visible

        Select Case intTipoDocumento

            ' Types 1 and 14 show no preview directly. A context menu opens just below the button
            ' row, and its items call AnteprimaStampaDDT with the chosen DDT layout name.
            Case 1, 14 'DDT

                Dim locX As Integer = btnAnteprimaStampa.Location.X
                Dim locY As Integer = panelPulsanti.Location.Y + btnAnteprimaStampa.Height


                'mostra menu x selezionare tipo DDT da stampare
                ContextMenuAnteprimaDDT.Show(Me, locX, locY)


            ' For type 2 both branches end in the same StampaDoc call with strTipoFatt, so the
            ' invoice type decides the layout inside that form.
            Case 2 'Fattura differita

                If strTipoFatt = "FNDA" Then
                    AnteprimaStampaFatturaNDA(inIDDoc)
                Else
                    AnteprimaStampaFattura(inIDDoc)
                End If


            Case 7 'Fattura proforma

                AnteprimaStampaFatturaProforma(inIDDoc)

            Case 4 'Ordine AL FORNITORE
                AnteprimaStampaOrdineAlFornitore(inIDDoc)

            Case 5 'Ordine dal cliente
                AnteprimaStampaOrdine(inIDDoc)

            Case 6 'Preventivo

                AnteprimaStampaPreventivo(inIDDoc, Nothing)

            Case 12 'Nota di credito

                AnteprimaStampaNotaDiCredito(inIDDoc)

            ' Type 9 is previewed through the same routine as invoices, and the document type
            ' passed along tells the print form which one it is.
            Case 9 'Ricevuta

                AnteprimaStampaFattura(inIDDoc)

            ' Type 8 is printed through StampaVB and needs at least one line. The price-with-VAT
            ' flag comes straight from opzInsPrzIvato.
            Case 8 'Scontrino
                Dim opzPrzIvato As Boolean = opzInsPrzIvato.Checked

                If dgDettagli.RowCount = 0 Then
                    MessageBoxAutoClose.Show("Non sono presenti articoli!", "attenzione")
                    Exit Sub
                End If

                Dim oFormStampaScontrino As New StampaVB()
                oFormStampaScontrino.Stampa_VB(inIDDoc, opzPrzIvato, 0)
                oFormStampaScontrino.ShowDialog()

            ' These document types open no preview from this button.
            Case 3, 10, 11, 13

        End Select

    End Sub
    ''' <summary>
    ''' Immediate print mirrors the preview button. Preprinted forms when the user chooses them and
    ''' the report setting is on, otherwise the printer chooser.
    ''' </summary>
    Private Sub btnStampa_Click(sender As Object, e As EventArgs) Handles btnStampa.Click


        Dim stampaOlimp As Boolean = _StampaTipoReport("Garnelix")

        If stampaOlimp = True Then

            Dim dialogResult = MessageBox.Show("Eseguire la stampa su moduli prestampati?", "Info stampa", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If dialogResult = System.Windows.Forms.DialogResult.Yes Then
                StampaSuFoglioPrestampato()
            Else
                StampaImmediataPredefinita()
            End If

        Else
            StampaImmediataPredefinita()

        End If


    End Sub
    Public Sub StampaImmediataSuMOduliPrestampati()
    End Sub
    ''' <summary>
    ''' Prints through the printer-selection form instead of a preview. It applies the same
    ''' saved-document and matching-total checks before handing over the document ID.
    ''' </summary>
    Public Sub StampaImmediataPredefinita()

        Dim inIDDoc As Integer
        Dim opzAggPrzScaric As Integer


        inIDDoc = System.Convert.ToInt32(txtIDDoc.Text)

        '***STAMPA
        If inIDDoc = 0 Then
            MessageBoxAutoClose.Show("Registrare prima il documento!", "attenzione")
            Exit Sub
        Else


            Try
                If cl._sqlScalar_dec("Select TotaleImponibile from TabDocumenti WHERE IDDocumento = '" & inIDDoc & "'") <> Convert.ToDecimal(txtTotImponibile.Text) Then
                    MessageBoxAutoClose.Show("Modificare prima il documento!", "attenzione")
                    Exit Sub
                End If
            Catch ex As Exception

            End Try
        End If


        ' The integer flag passed to every print form comes from the opzDataProduzLotto check
        ' state: 1 when checked, 0 otherwise.
        If opzDataProduzLotto.Checked = True Then
            opzAggPrzScaric = 1
        Else
            opzAggPrzScaric = 0
        End If

        intIDDocumento = inIDDoc

        Dim opzPrzIvato As Boolean = opzInsPrzIvato.Checked
        Dim PrinterInfo As Object
        ' The nested-brace initializer calls Collection.Add once with the item, key, before and
        ' after arguments. The result is a one-item collection holding only the document ID, with
        ' no key.
        PrinterInfo = New Collection From {{intIDDocumento, Nothing, Nothing, Nothing}}
        AperturaForm.ApriSceltaStampante(Me, intTipoDocumento, PrinterInfo, opzAggPrzScaric, "")

    End Sub


    ''' <summary>
    ''' Each DDT menu item reads the ID from txtIDDoc and passes a fixed layout name. These handlers
    ''' do not repeat the total check, which ran before the menu was shown.
    ''' </summary>
    Private Sub MnuDDTClassicoSenzaPrezzi_Click(sender As Object, e As EventArgs) Handles MnuDDTClassicoSenzaPrezzi.Click
        Dim intIDDoc As Integer = System.Convert.ToInt32(txtIDDoc.Text)
        AnteprimaStampaDDT(intIDDoc, "DDT Classico senza Prezzi")
    End Sub
    Private Sub MnuDDTClassicoSenzaPrezzi_StatoConsegna_Click(sender As Object, e As EventArgs) Handles MnuDDTClassicoSenzaPrezzi_StatoConsegna.Click
        Dim intIDDoc As Integer = System.Convert.ToInt32(txtIDDoc.Text)
        AnteprimaStampaDDT(intIDDoc, "DDT_Classico_senza_Prezzi_statoConsegna")
    End Sub

    Private Sub MnuDDTConPrezzi_Click(sender As Object, e As EventArgs) Handles MnuDDTConPrezzi.Click
        Dim intIDDoc As Integer = System.Convert.ToInt32(txtIDDoc.Text)
        AnteprimaStampaDDT(intIDDoc, "DDT con Prezzi")
    End Sub
    ''' <summary>
    ''' Opens StampaDoc for a DDT with the chosen layout name. No invoice type is passed, and the
    ''' updated-payments flag is always False.
    ''' </summary>
    Public Sub AnteprimaStampaDDT(intIDDoc As Integer, strTipoDDT As String)
        Dim intOpzAggPrzScaric As Integer


        If opzDataProduzLotto.Checked = True Then
            intOpzAggPrzScaric = 1
        Else
            intOpzAggPrzScaric = 0
        End If

        intIDDocumento = intIDDoc

        Dim opzPrzIvato As Boolean = opzInsPrzIvato.Checked


        Dim formPrint As New StampaDoc
        formPrint.StampaDocumento(intIDDoc, Nothing, opzPrzIvato, intOpzAggPrzScaric, intTipoDocumento, strTipoDDT, False, 0)
        formPrint.ShowDialog()

    End Sub

    ''' <summary>
    ''' Previews an invoice through StampaDoc, passing strTipoFatt and the updated-payments radio
    ''' button state.
    ''' </summary>
    Public Sub AnteprimaStampaFatturaNDA(intIDDoc As Integer)
        Dim intOpzAggPrzScaric As Integer


        If opzDataProduzLotto.Checked = True Then
            intOpzAggPrzScaric = 1
        Else
            intOpzAggPrzScaric = 0
        End If

        intIDDocumento = intIDDoc

        Dim opzPrzIvato As Boolean = opzInsPrzIvato.Checked


        Dim formPrint As New StampaDoc
        formPrint.StampaDocumento(intIDDoc, strTipoFatt, opzPrzIvato, intOpzAggPrzScaric, intTipoDocumento, Nothing, opzStampaPagamentiAggiornati.Checked, 0)
        formPrint.ShowDialog()
    End Sub
    ''' <summary>
    ''' Makes the same StampaDoc call as AnteprimaStampaFatturaNDA. The invoice type in strTipoFatt
    ''' and the document type let the form choose its layout.
    ''' </summary>
    Public Sub AnteprimaStampaFattura(intIDDoc As Integer)
        Dim intOpzAggPrzScaric As Integer


        If opzDataProduzLotto.Checked = True Then
            intOpzAggPrzScaric = 1
        Else
            intOpzAggPrzScaric = 0
        End If

        intIDDocumento = intIDDoc

        Dim opzPrzIvato As Boolean = opzInsPrzIvato.Checked


        Dim formPrint As New StampaDoc
        formPrint.StampaDocumento(intIDDoc, strTipoFatt, opzPrzIvato, intOpzAggPrzScaric, intTipoDocumento, Nothing, opzStampaPagamentiAggiornati.Checked, 0)
        formPrint.ShowDialog()
    End Sub
    ''' <summary>
    ''' Proforma and credit-note previews pass no invoice type, leaving the layout choice to the
    ''' document type alone.
    ''' </summary>
    Public Sub AnteprimaStampaFatturaProforma(intIDDoc As Integer)
        Dim intOpzAggPrzScaric As Integer


        If opzDataProduzLotto.Checked = True Then
            intOpzAggPrzScaric = 1
        Else
            intOpzAggPrzScaric = 0
        End If

        intIDDocumento = intIDDoc

        Dim opzPrzIvato As Boolean = opzInsPrzIvato.Checked


        Dim formPrint As New StampaDoc
        formPrint.StampaDocumento(intIDDoc, Nothing, opzPrzIvato, intOpzAggPrzScaric, intTipoDocumento, Nothing, opzStampaPagamentiAggiornati.Checked, 0)
        formPrint.ShowDialog()
    End Sub
    Public Sub AnteprimaStampaNotaDiCredito(intIDDoc As Integer)
        Dim intOpzAggPrzScaric As Integer


        If opzDataProduzLotto.Checked = True Then
            intOpzAggPrzScaric = 1
        Else
            intOpzAggPrzScaric = 0
        End If

        intIDDocumento = intIDDoc

        Dim opzPrzIvato As Boolean = opzInsPrzIvato.Checked


        Dim formPrint As New StampaDoc
        formPrint.StampaDocumento(intIDDoc, Nothing, opzPrzIvato, intOpzAggPrzScaric, intTipoDocumento, Nothing, opzStampaPagamentiAggiornati.Checked, 0)
        formPrint.ShowDialog()
    End Sub

    ''' <summary>
    ''' Does nothing when the grid has no lines. The price-with-VAT choice comes from
    ''' _MostraPrzIvatiInPREV instead of the form's checkbox, and unlike the invoice previews it
    ''' does not update intIDDocumento.
    ''' </summary>
    Public Sub AnteprimaStampaPreventivo(intIDDoc As Integer, strTipoCodPrev As String)

        If dgDettagli.RowCount = 0 Then
        Else

            Dim intOpzAggPrzScaric As Integer


            If opzDataProduzLotto.Checked = True Then
                intOpzAggPrzScaric = 1
            Else
                intOpzAggPrzScaric = 0
            End If

            Dim opzPrzIvato As Boolean = _MostraPrzIvatiInPREV()

            Dim formPrint As New StampaDoc
            formPrint.StampaDocumento(intIDDoc, strTipoCodPrev, opzPrzIvato, intOpzAggPrzScaric, intTipoDocumento, Nothing, opzStampaPagamentiAggiornati.Checked, 0)
            formPrint.ShowDialog()
        End If

    End Sub
    ''' <summary>
    ''' Order previews always pass True for the updated-payments flag, whatever state
    ''' opzStampaPagamentiAggiornati is in.
    ''' </summary>
    Public Sub AnteprimaStampaOrdine(intIDDoc As Integer)

        Dim opzPrzIvato As Boolean = opzInsPrzIvato.Checked

        Dim intOpzAggPrzScaric As Integer


        If opzDataProduzLotto.Checked = True Then
            intOpzAggPrzScaric = 1
        Else
            intOpzAggPrzScaric = 0
        End If

        Dim formPrint As New StampaDoc
        formPrint.StampaDocumento(intIDDoc, strTipoFatt, opzPrzIvato, intOpzAggPrzScaric, intTipoDocumento, Nothing, True, 0)
        formPrint.ShowDialog()

    End Sub
    Public Sub AnteprimaStampaOrdineAlFornitore(intIDDoc As Integer)

        Dim opzPrzIvato As Boolean = opzInsPrzIvato.Checked

        Dim intOpzAggPrzScaric As Integer


        If opzDataProduzLotto.Checked = True Then
            intOpzAggPrzScaric = 1
        Else
            intOpzAggPrzScaric = 0
        End If

        Dim formPrint As New StampaDoc
        formPrint.StampaDocumento(intIDDoc, strTipoFatt, opzPrzIvato, intOpzAggPrzScaric, intTipoDocumento, Nothing, True, 0)
        formPrint.ShowDialog()

    End Sub

    ''' <summary>
    ''' Sets the transport start picker to now and fills the transport time box with the current
    ''' hour, minute and second.
    ''' </summary>
    Private Sub btnOraAttuale_Click(sender As Object, e As EventArgs) Handles btnOraAttuale.Click
        dteInizioTrasporto.Value = Now
        Dim OraODiennalizzata As Date = Hour(TimeOfDay.ToString) & ":" & Minute(TimeOfDay.ToString) & ":" & Second(TimeOfDay.ToString)
        txtOraTrasporto.Text = OraODiennalizzata
    End Sub

    Private Sub LinkRicavaCF_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkRicavaCF.LinkClicked


        ' After the tax-code generator returns, its result is read from Risposta. An empty result
        ' leaves the field as it is, and an existing code is replaced only after the user answers
        ' Yes.
        AperturaForm.GeneraCodFiscale(Me, Nothing, Nothing, Nothing, Nothing)

        ' For a string, comparing with Nothing is also true for an empty string, so a blank answer
        ' counts as no answer too.
        If Risposta = Nothing Then

        Else
            If Len2(txtCF_D.Text) = 0 Then
                txtCF_D.Text = Risposta
            Else
                Dim dialogResult = MessageBox.Show("Aggiornare il codice fiscale presente?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)

                If dialogResult = System.Windows.Forms.DialogResult.Yes Then
                    txtCF_D.Text = Risposta
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Needs a customer or supplier ID before the list of documents to include can open. The list
    ''' gets that ID, the current document type and a fixed 2.
    ''' </summary>
    Private Sub btnRifFattura_Click(sender As Object, e As EventArgs) Handles btnRifFattura.Click
        If Len2(txtIDAnagrafica.Text) = 0 Then Exit Sub
        Dim intIDAnag As Integer = CInt(txtIDAnagrafica.Text)
        AperturaForm.ApriElencoDocDaIncludere(Me, intIDAnag, intTipoDocumento, 2)

    End Sub


    ''' <summary>
    ''' A cell click deletes an included document only when the click is in column index 11 and the
    ''' "Elimina" cell of that row is selected.
    ''' </summary>
    Private Sub dgDocInclusi_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgDocInclusi.CellClick

        Try
            If dgDocInclusi.Rows.Count = 0 Then
                Exit Sub
            End If

            'Accedo alle proprieta selected e _Click
            'della Cella attivamente selezionata nella Griglia
            Dim dataGridCell As DataGridViewCell = dgDocInclusi.CurrentCell
            Dim iCol As Integer = dataGridCell.ColumnIndex
            Dim iRow As Integer = dataGridCell.RowIndex
            'Verifico solo se è un bottone
            If iCol = 11 Then
                If dgDocInclusi.Rows(iRow).Cells("Elimina").Selected = True Then
                    EliminaDocIncluso()

                End If

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Removes the selected included document and then recomputes the document totals so that they
    ''' reflect the removal.
    ''' </summary>
    Private Sub btnEscludiSelezionato_Click(sender As Object, e As EventArgs) Handles btnEscludiSelezionato.Click

        EliminaDocIncluso()
        CalcoloTotali()
    End Sub


End Class
