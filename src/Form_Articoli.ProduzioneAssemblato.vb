Imports ClosedXML.Excel
Imports System.ComponentModel

Partial Public Class Form_Articoli
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public document year; InsMovProdottoAssemblato sets it to the year of the movement date and
    ''' passes it to every movement it writes.
    ''' </summary>
    Public intAnnoDocumento As Integer
    ''' <summary>
    ''' Production code taken once per InsMovProdottoAssemblato call. It is written on every unload
    ''' and load of that run, put in their descriptions, and shown locked on the component serial
    ''' form.
    ''' </summary>
    Dim intCodProduzione As Integer
    ''' <summary>
    ''' Serial or lot of the finished product, filled through
    ''' valorizzaVariabileLottiSerialiDiProduzione and cleared at the start of each run. It is
    ''' passed both on the component unloads and on the finished-product load.
    ''' </summary>
    Private strSerialeLottoArtInProduzione As String
    Private DataScadenzaArtInProduzione As Date?
    Private DataProduzioneArtInProduzione As Date?
    ''' <summary>
    ''' Gate for serial and lot products: btnQtaDaProdurre_Click resets it to False and stops the
    ''' run unless the entry dialog sets it to True through
    ''' valorizzaVariabileLottiSerialiDiProduzione.
    ''' </summary>
    Private bitInserimentoOKSerialiLottiInProduzione As Boolean

    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDArtProd As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Appends one component row, works out how much of it must be ordered, then reformats the grid
    ''' and refreshes the footer totals. Example: 5 requested with 3 available gives 2 to order; 5
    ''' requested with 7 available gives 0. A row with intIDArtProd 0 is a cost line and never has
    ''' anything to order.
    ''' </summary>
    Public Sub InserisciArtProd(ByVal intIDArtProd As Integer,
                                ByVal strCodArtProd As String,
                                ByVal strDescrArtProd As String,
                                ByVal valQtaRichiesta As Single,
                                ByVal prezzoFornProd As Decimal,
                                ByVal IDCodIVA_ART_Prod As Integer,
                                ByVal intIDCOntoAcq As Integer,
                                ByVal prezzoFornIvato As Decimal,
                                ByVal valQtaDisp As Single,
                                ByVal intIDCategoriaProd As Integer,
                                ByVal intIDTipologia As Integer,
                                ByVal strFornitore As String
                                )
        Dim valQtaDaOrdinare As Single
        Dim x As Integer = 0


        ' RowCount read before Add is the index Add gives the new row when the grid has no
        ' user-add placeholder row; every cell below is addressed through it.
        x = dgElementiArtAss.RowCount
        dgElementiArtAss.Rows.Add()

        dgElementiArtAss.Item(0, x).Value = 0 'ID
        dgElementiArtAss.Item(1, x).Value = intIDArticolo 'IDArticolo
        dgElementiArtAss.Item(2, x).Value = intIDArtProd
        dgElementiArtAss.Item(3, x).Value = strCodArtProd
        dgElementiArtAss.Item(4, x).Value = strDescrArtProd
        dgElementiArtAss.Item(5, x).Value = valQtaRichiesta
        dgElementiArtAss.Item(6, x).Value = prezzoFornProd
        dgElementiArtAss.Item(7, x).Value = prezzoFornIvato
        dgElementiArtAss.Item(8, x).Value = IDCodIVA_ART_Prod
        dgElementiArtAss.Item(9, x).Value = intIDCOntoAcq
        dgElementiArtAss.Item(10, x).Value = valQtaDisp

        dgElementiArtAss.Item(12, x).Value = intIDCategoriaProd
        dgElementiArtAss.Item(13, x).Value = intIDTipologia
        dgElementiArtAss.Item(14, x).Value = strFornitore

        ' Cost lines (IDArtProd 0) carry no stock, so the shortfall is forced to 0 whatever
        ' quantities were passed.
        If intIDArtProd = 0 Then
            valQtaDaOrdinare = 0
        Else
            ' Only a shortfall is recorded, never a negative value: requested minus available when
            ' availability is lower, otherwise 0.
            If valQtaDisp < valQtaRichiesta Then 'richiesta maggiore della qtà disponibile
                valQtaDaOrdinare = valQtaRichiesta - valQtaDisp
            Else
                valQtaDaOrdinare = 0
            End If
        End If

        dgElementiArtAss.Item(11, x).Value = valQtaDaOrdinare

        ' Cell formatting runs before the totals so the footer matches the row just added.
        dgElementiArtAss.Refresh()

        FormattaCellaPrezziEQta()

        CalcolaTotaliDett()

    End Sub

    ''' <summary>
    ''' Reruns the totals only, for example after quantities or prices were edited directly in the
    ''' grid.
    ''' </summary>
    Private Sub btnRicalcola_Click(sender As Object, e As EventArgs) Handles btnRicalcola.Click

        CalcolaTotaliDett()

    End Sub

    ''' <summary>
    ''' Walks every grid row, reading cells by column name and treating blank quantity, availability
    ''' and price cells as 0. Each row's net amount is quantity × price and its VAT is net × rate /
    ''' 100. Both figures go into the overall totals; the net amount then goes either into the
    ''' stock-component cost or into the additional-cost total. Example: quantity 2, price 10.00,
    ''' rate 22 gives net 20.00 and VAT 4.40, so the amount to pay rises by 24.40.
    ''' </summary>
    Public Sub CalcolaTotaliDett()

        Dim valQtaDaOrdVis1 As Single
        Dim valQtaRichVis1 As Single
        Dim valQtaDispVis1 As Single
        Dim prezzoVis1 As Decimal
        Dim codiceIVAVis1 As Integer
        Dim aliqIVAVis1 As Decimal

        Dim prezzoVis2 As Decimal
        Dim IVAVist2 As Decimal

        Dim ScostoXArtNonHide As Decimal

        ' The row count is captured once, so the loop below ends exactly after the last row
        ' present when the method starts.
        Dim numItems As Integer = dgElementiArtAss.RowCount
        Dim intIDArtProd As Integer
        Dim i As Integer = 0

        Dim totImpNCTot As Decimal
        Dim imponibileIvaProdTotCostoProd As Decimal
        Dim PrTotArtCostoProd As Decimal
        Dim TotQtaRichArtCostoProd As Single
        Dim TotQtaDaOrdArtCostoProd As Single
        Dim TotQtaDispArtCostoProd As Single

        Dim PrTotCostiAggiuntiviProduzione As Decimal

        While i <> numItems
            intIDArtProd = F_ValCella(dgElementiArtAss, "IDArtProd", i)

            ' The blank checks keep Convert from running on empty cells; a blank becomes 0 and the
            ' row still contributes whatever else it has.
            If Len2(F_ValCella(dgElementiArtAss, "Quantità", i)) = 0 Then
                valQtaRichVis1 = 0
            Else
                valQtaRichVis1 = Convert.ToSingle(F_ValCella(dgElementiArtAss, "Quantità", i))
            End If

            If Len2(F_ValCella(dgElementiArtAss, "QtaDaOrdinare", i)) = 0 Then
                valQtaDaOrdVis1 = 0
            Else
                valQtaDaOrdVis1 = Convert.ToSingle(F_ValCella(dgElementiArtAss, "QtaDaOrdinare", i))
            End If

            If Len2(F_ValCella(dgElementiArtAss, "QtaDisponibile", i)) = 0 Then
                valQtaDispVis1 = 0
            Else
                valQtaDispVis1 = Convert.ToSingle(F_ValCella(dgElementiArtAss, "QtaDisponibile", i))
            End If

            If Len2(F_ValCella(dgElementiArtAss, "PrezzoFornitore", i)) = 0 Then
                prezzoVis1 = 0
            Else
                prezzoVis1 = Convert.ToDecimal(F_ValCella(dgElementiArtAss, "PrezzoFornitore", i))
            End If

            ' The VAT code cell has no blank check. The rate comes from SQL_RicavaAliqIva, called
            ' once per row on every recalculation.
            codiceIVAVis1 = Convert.ToInt32(F_ValCella(dgElementiArtAss, "IDCodiceIva", i))
            aliqIVAVis1 = SQL_RicavaAliqIva(codiceIVAVis1)

            'Totali su imponibili
            prezzoVis2 = valQtaRichVis1 * prezzoVis1
            ' The rate is a percentage: 20.00 × 22 / 100 = 4.40.
            IVAVist2 = prezzoVis2 * aliqIVAVis1 / 100

            ' Despite its name, this accumulator collects the VAT of all rows, and it is what
            ' fills txtTotIVANC.
            imponibileIvaProdTotCostoProd = imponibileIvaProdTotCostoProd + IVAVist2

            totImpNCTot = totImpNCTot + prezzoVis2

            ' Stock components add to the article cost and to the requested, to-order and
            ' available quantity totals. Cost lines (IDArtProd 0) add only to the additional-cost
            ' total. Both kinds are already counted in the net and VAT totals above.
            If intIDArtProd <> 0 Then
                PrTotArtCostoProd = PrTotArtCostoProd + CDec((valQtaRichVis1) * prezzoVis1)

                TotQtaDaOrdArtCostoProd = TotQtaDaOrdArtCostoProd + valQtaDaOrdVis1

                TotQtaRichArtCostoProd = TotQtaRichArtCostoProd + valQtaRichVis1

                TotQtaDispArtCostoProd = TotQtaDispArtCostoProd + valQtaDispVis1
            Else
                PrTotCostiAggiuntiviProduzione = PrTotCostiAggiuntiviProduzione + CDec((valQtaRichVis1) * prezzoVis1)
            End If

            i = i + 1

        End While

        'Sconto su imponibile
        totImpNCTot = totImpNCTot - ((totImpNCTot * ScostoXArtNonHide) / 100)

        'Calcolo imponibile scontato a pagare
        Dim ImpAPagare As Decimal = totImpNCTot + imponibileIvaProdTotCostoProd

        ' Money totals use the price decimals from SQL_intNumDecPrz, while the quantity totals use
        ' one decimal. These boxes are later read back as numbers, e.g. txtTotImportoNC in
        ' InsMovProdottoAssemblato.
        Me.txtTotIVANC.Text = FormatNumber(imponibileIvaProdTotCostoProd, SQL_intNumDecPrz())
        Me.txtTotImportoNC.Text = FormatNumber(totImpNCTot, SQL_intNumDecPrz())
        Me.txtTotIvatoNC.Text = FormatNumber(ImpAPagare, SQL_intNumDecPrz())

        txtTotCostiAggiuntiviProduzione.Text = FormatNumber(PrTotCostiAggiuntiviProduzione, SQL_intNumDecPrz())

        txtTotCostiArticoliProduzione.Text = FormatNumber(PrTotArtCostoProd, SQL_intNumDecPrz())
        txtTotQtaMancante.Text = FormatNumber(TotQtaDaOrdArtCostoProd, 1)
        txtTotQtaRichiesta.Text = FormatNumber(TotQtaRichArtCostoProd, 1)
        txtTotQtaDisp.Text = FormatNumber(TotQtaDispArtCostoProd, 1)

        ' The button that updates the final product cost is enabled only while the grid has at
        ' least one row.
        If dgElementiArtAss.RowCount > 0 Then
            btnAggCostoProdFinale.Enabled = True
        Else
            btnAggCostoProdFinale.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' EliminaElementoProdAss already recalculates when a row is removed, so this second call only
    ''' matters when the user answers No or the grid is empty.
    ''' </summary>
    Private Sub btnEliminaComp_Click(sender As Object, e As EventArgs) Handles btnEliminaComp.Click

        EliminaElementoProdAss()

        CalcolaTotaliDett()

    End Sub

    ''' <summary>
    ''' Asks for confirmation and then removes the row that holds the current cell. An empty grid
    ''' returns at once without asking.
    ''' </summary>
    Public Sub EliminaElementoProdAss()
        Dim title As String
        Dim response As DialogResult
        Dim myString As String
        Dim indice As Integer

        If dgElementiArtAss.RowCount = 0 Then
            Exit Sub
        Else
            myString = "Vuoi eliminare l'elemento selezionato?" 'Define message.
            title = My.Application.Info.Title ' Define title.
            response = MessageBox.Show(myString, title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)    ' Display message.

            If response = DialogResult.Yes Then   ' User chose Yes.
                indice = dgElementiArtAss.CurrentCell.RowIndex
                dgElementiArtAss.Rows.RemoveAt(indice)
                CalcolaTotaliDett()
            Else    ' User chose No.
                Exit Sub
            End If
        End If

    End Sub

    Private Sub txtQtaDaProdurre_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtQtaDaProdurre.KeyPress

        ' Each typed character must pass IsNumeric on its own, and backspace (code 8) is also let
        ' through; every other key is swallowed, so only digit characters can be typed.
        If Not IsNumeric(e.KeyChar) And Not Asc(e.KeyChar) = 8 Then 'char 8 e il tasto backspace
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Stores the finished product's serial or lot, expiry and production dates, together with the
    ''' outcome flag that btnQtaDaProdurre_Click checks after the entry dialog. The serial is
    ''' trimmed before it is stored.
    ''' </summary>
    Public Sub valorizzaVariabileLottiSerialiDiProduzione(strSerialeLotto As String,
                                                          DataScadenza As Date?,
                                                          DataProduzione As Date?,
                                                          InserimentoOK As Boolean)
        strSerialeLottoArtInProduzione = SafeText(strSerialeLotto).Trim
        DataScadenzaArtInProduzione = DataScadenza
        DataProduzioneArtInProduzione = DataProduzione
        bitInserimentoOKSerialiLottiInProduzione = InserimentoOK
    End Sub

    ''' <summary>
    ''' String overload: each date string goes through ToNullableDate, and the call is then
    ''' forwarded to the Date? overload, which stores the values.
    ''' </summary>
    Public Sub valorizzaVariabileLottiSerialiDiProduzione(strSerialeLotto As String,
                                                          strDataScadenza As String,
                                                          strDataProduzione As String,
                                                          InserimentoOK As Boolean)
        valorizzaVariabileLottiSerialiDiProduzione(SafeText(strSerialeLotto).Trim,
                                                   ToNullableDate(strDataScadenza),
                                                   ToNullableDate(strDataProduzione),
                                                   InserimentoOK)
    End Sub

    ''' <summary>
    ''' Runs a production. It checks the article is saved and has components, then re-saves the
    ''' component list and reloads it. Serial and lot products need their serial or lot entered
    ''' first. After the user confirms, it writes the unloads and the load, refreshes the report,
    ''' starts the background worker, reloads the grid and can open the component serial form.
    ''' </summary>
    Private Sub btnQtaDaProdurre_Click(sender As Object, e As EventArgs) Handles btnQtaDaProdurre.Click
        ' Clearing the run state first means no serial, lot or flag left over from an earlier run
        ' can reach this run's movements.
        bitCaricaSeriali = False

        strSerialeLottoArtInProduzione = Nothing
        DataScadenzaArtInProduzione = Nothing
        DataProduzioneArtInProduzione = Nothing
        bitInserimentoOKSerialiLottiInProduzione = False

        ' An empty id means the article has not been saved yet, and the components cannot be tied
        ' to it.
        If Len2(txtIDArticolo.Text) = 0 Then
            MessageBoxAutoClose.Show("Registrare prima l'Articolo!", "attenzione")
            Exit Sub
        End If
        intIDArticolo = Convert.ToInt32(txtIDArticolo.Text)

        If dgElementiArtAss.RowCount = 0 Then
            MessageBoxAutoClose.Show("Nessun elemento inserito!", "attenzione")
            Exit Sub
        End If

        ' Both branches end with the saved list equal to the grid: existing component rows are
        ' deleted before the grid rows are saved again. The grid is then cleared and reloaded from
        ' what was saved.
        If SQL_VerifEsistIDArtInARTICOLI_PROD(intIDArticolo) = False Then
            RegistraElementiProdAssemblato(intIDArticolo)

            dgElementiArtAss.Rows.Clear()
            FiltraArtAssemblXIDArticolo(intIDArticolo)
        Else
            SQL_EliminaInArticolo_Prod(intIDArticolo)

            RegistraElementiProdAssemblato(intIDArticolo)

            dgElementiArtAss.Rows.Clear()
            FiltraArtAssemblXIDArticolo(intIDArticolo)
        End If

        Dim intIDTipologiaArt As Integer = SQL_RicavaIDTipologiaArticolo(intIDArticolo)

        If intIDTipologiaArt = 3 Then 'Numero Seriale
            ' A product with a serial number can be made only one piece at a time. A larger
            ' quantity is reset to 1, focus goes back to the box, and the run stops, so the user
            ' has to start it again.
            If txtQtaDaProdurre.Text > 1 Then
                MessageBoxAutoClose.Show("Non è possibile produrre più di un articolo se il prodotto finito ha un numero seriale!", "attenzione")
                txtQtaDaProdurre.Text = "1"
                txtQtaDaProdurre.Focus()
                Exit Sub
            Else
                ' The run continues only if, during this call, the dialog path set
                ' bitInserimentoOKSerialiLottiInProduzione to True; otherwise the reset made above
                ' stops it here.
                AperturaForm.visInserisciSerialiLottiInProduzione(Me, intIDArticolo, intIDTipologiaArt, txtQtaDaProdurre.Text)
                If bitInserimentoOKSerialiLottiInProduzione = False Then
                    Exit Sub
                End If
            End If
        ElseIf intIDTipologiaArt = 2 Then ' Lotto+Scadenza
            ' Lot-with-expiry products go through the same dialog and gate, but with no limit on
            ' the quantity.
            AperturaForm.visInserisciSerialiLottiInProduzione(Me, intIDArticolo, intIDTipologiaArt, txtQtaDaProdurre.Text)
            If bitInserimentoOKSerialiLottiInProduzione = False Then
                Exit Sub
            End If
        End If

        Dim myString As String = "Hai scelto di produrre N. " & txtQtaDaProdurre.Text & " pezzi " & vbCrLf & " " & vbCrLf & "Confermi l'operazione?"
        Dim title As String
        Dim response As String
        title = "Conferma esecuzione" ' Define title.
        response = MessageBox.Show(myString, title, MessageBoxButtons.YesNo)
        If response = vbYes Then
            ' An empty quantity skips all the work and the final message, without any warning.
            If Len2(txtQtaDaProdurre.Text) <> 0 Then
                ' Component unloads and the finished-product load are written before the report
                ' refresh and the grid reload below, so both show the new movements.
                InsMovProdottoAssemblato(Convert.ToSingle(txtQtaDaProdurre.Text))
                FiltraRapportoVenditeAcqXIDArt(intIDArticolo)

                If BackgroundWorker_CaricoMag.IsBusy <> True Then
                    ' Start the asynchronous operation.
                    BackgroundWorker_CaricoMag.RunWorkerAsync()
                End If

                ' The grid is reloaded from storage after the movements are written.
                dgElementiArtAss.Rows.Clear()
                FiltraArtAssemblXIDArticolo(intIDArticolo)
                ' bitCaricaSeriali was set inside InsMovProdottoAssemblato when a component has
                ' serials or lots.
                If bitCaricaSeriali = True Then
                    Dim myString2 As String = "Il seguente articolo assemblato ha tra i componenti articoli seriali o lotti con scandeze." & vbCrLf & "Vuoi inserire ora i seriali da scaricare?? " 'Define message.
                    Dim title2 As String
                    Dim response2 As String
                    title2 = "Conferma esecuzione" ' Define title.
                    response2 = MessageBox.Show(myString2, title2, MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                    If response2 = vbYes Then
                        ' Sets up the component serial form: the production code and article id
                        ' are set and the code box is locked, the period filter is hidden,
                        ' FiltraRecord(True) runs before DataMember is set, and the form is shown
                        ' modally.
                        Dim fih As New FormInsLottiSerialiArtAssembl
                        With fih
                            .Text = "Componenti con seriali dell'articolo: " & txtDescrizione.Text

                            .dgMovimenti.AutoGenerateColumns = False

                            .txtCodProduzione.Text = intCodProduzione
                            .txtCodProduzione.Enabled = False

                            .idassemblato = intIDArticolo

                            .txtIDArticolo.Text = intIDArticolo

                            Dim verificaseriale As Boolean = True
                            .gr_FiltraPeriodo.Visible = False
                            .FiltraRecord(verificaseriale)
                            .dgMovimenti.DataMember = "MovimentazioneArticoli"
                            .ShowDialog()
                        End With
                    ElseIf response2 = vbNo Then    ' User chose No.
                        MessageBoxAutoClose.Show("Seriali non inseriti!", "attenzione")
                        Exit Sub
                    End If
                End If

                ' Reached directly, or after the serial form has closed.
                MessageBoxAutoClose.Show("Operazione effettuata correttamente!", "attenzione")
            End If
        ElseIf response = vbNo Then
            MessageBoxAutoClose.Show("Operazione non effettuta!", "attenzione")
        End If

    End Sub

    ''' <summary>
    ''' Reads the saved components of the article and takes one new production code. Each component
    ''' gets an unload of its per-piece quantity times the produced quantity, and its stock is
    ''' refreshed. Then one load of the finished product is written, priced at the grid's net total,
    ''' and its stock is refreshed. The parameter holds the number of pieces as a Single.
    ''' </summary>
    Private Sub InsMovProdottoAssemblato(ByVal intQtaDaProdurre As Single)
        Dim intIDArtProd As Integer
        Dim strCodArtProd As String
        Dim strDescrArtCompon As String
        Dim intIDMagazzino As Integer
        Dim dteDataMOvimProd As Date
        Dim intNumFatturaDoc As Integer
        Dim QtaScaricoMaga As Single
        Dim prezzoFornCarico As Decimal
        Dim dblGiacCorrSerCaricoSerReso As Single
        Dim bytIDImmagineArtProd As Integer
        Dim intIDCategoriaProd As Integer
        Dim strDescrizCategProd As String
        Dim IDCodIVA_ART_Prod As Integer
        Dim AliqIVA_ART_Prod As Decimal
        Dim intIDTipoConto As Integer
        Dim strTipoConto As String
        Dim intIDTipologia As Integer
        Dim strFornitore As String
        Dim intIDAnagraficaFornitore As Integer
        Dim valGiacMagamCaricoProd As Single

        Dim intIDelemento As Integer
        Dim intNumElemComposto As Integer
        Dim prezzoFornFattArt As Decimal
        Dim intIDDettOrdineRiManif As Integer
        Dim strTipoDDTFattura As String
        Dim intIDDBTNarrativa As Integer

        Dim strGen As String = ""
        Dim intNumRigo As Integer = 0
        Dim bitImpAutoFatt As Integer = 0

        ' Only the date part is used for the movements, and the document year is taken from that
        ' date.
        dteDataMOvimProd = dteDataOdierna.Value.Date

        intAnnoDocumento = dteDataMOvimProd.Year
        ' The shared user id is set to the connected user before any movement is inserted.
        intIDUtente = intIDUtenteConnesso

        ' The warehouse chosen in cmbMagArtComposti is used for both the component unloads and the
        ' finished-product load.
        intIDMagazzino = Convert.ToInt32(cmbMagArtComposti.SelectedValue)

        Dim strDescMaga As String = cmbMagArtComposti.Text

        dblGiacCorrSerCaricoSerReso = 0

        intNumFatturaDoc = 0
        intNumElemComposto = 0
        intIDDettOrdineRiManif = 0

        ' Reads the component rows stored by RegistraElementiProdAssemblato, which
        ' btnQtaDaProdurre_Click refreshes just before calling here.
        Dim dataDT As DataSet = SQL_DSTabARTICOLI_PROD(" WHERE ARTICOLI_PROD.IDArticolo = " & (intIDArticolo).ToString, Nothing)

        ' One production code per call. It is shared by every movement of this run and put into
        ' each movement's description text.
        intCodProduzione = SQL_NuovoCodProduzione()

        For i = 0 To dataDT.Tables(0).Rows.Count - 1

            intIDelemento = dataDT.Tables(0).Rows(i).Item("ID")

            intIDArtProd = dataDT.Tables(0).Rows(i).Item("IDArtProd")
            strCodArtProd = dataDT.Tables(0).Rows(i).Item("CodArticoloProd")
            strDescrArtCompon = dataDT.Tables(0).Rows(i).Item("DescrizioneProd")

            QtaScaricoMaga = dataDT.Tables(0).Rows(i).Item("Quantità")

            IDCodIVA_ART_Prod = dataDT.Tables(0).Rows(i).Item("IDCodiceIva")

            ' Nullable columns fall back to Nothing, 0 or an empty string. ID, IDArtProd,
            ' CodArticoloProd, DescrizioneProd, Quantità, IDCodiceIva and IDTipologia are read
            ' without a DBNull check.
            If dataDT.Tables(0).Rows(i).Item("UltimoFornitore") Is DBNull.Value Then
                strFornitore = Nothing
            Else
                strFornitore = dataDT.Tables(0).Rows(i).Item("UltimoFornitore")
            End If

            If dataDT.Tables(0).Rows(i).Item("IDAnagraficaFornitore") Is DBNull.Value Then
                intIDAnagraficaFornitore = 0
            Else
                intIDAnagraficaFornitore = dataDT.Tables(0).Rows(i).Item("IDAnagraficaFornitore")
            End If

            If dataDT.Tables(0).Rows(i).Item("IDCategoriaProd") Is DBNull.Value Then
                intIDCategoriaProd = 0
            Else
                intIDCategoriaProd = dataDT.Tables(0).Rows(i).Item("IDCategoriaProd")
            End If

            intIDTipologia = dataDT.Tables(0).Rows(i).Item("IDTipologia")

            If dataDT.Tables(0).Rows(i).Item("PrezzoFornitore") Is DBNull.Value Then
                prezzoFornFattArt = 0
            Else
                prezzoFornFattArt = dataDT.Tables(0).Rows(i).Item("PrezzoFornitore")
            End If


            If dataDT.Tables(0).Rows(i).Item("IDTipoConto") Is DBNull.Value Then
                intIDTipoConto = 0
                strTipoConto = ""
            Else
                intIDTipoConto = dataDT.Tables(0).Rows(i).Item("IDTipoConto")
                strTipoConto = SQL_RicavaTipologiaConto(intIDTipoConto)
            End If

            ' The category description is looked up only when the category exists; otherwise it
            ' stays empty.
            If SQL_verEsistIDCategInARTICOLI(intIDCategoriaProd) Then
                strDescrizCategProd = SQL_RicavacategoriaXID(intIDCategoriaProd)
            Else
                strDescrizCategProd = ""
            End If

            ' The stored quantity is per finished piece. Example: 2 per piece with 3 pieces to
            ' produce unloads 6 units.
            QtaScaricoMaga = QtaScaricoMaga * intQtaDaProdurre 'Moltiplica per formula magica

            AliqIVA_ART_Prod = SQL_RicavaAliqIva(IDCodIVA_ART_Prod)

            'Inserimento movimenti nella categoria Scarico per elementi assemblaggio
            valGiacMagamCaricoProd = 0
            strGen = "Componenti Art. " & Trim(txtDescrizione.Text) & " Cod. Prod. " & intCodProduzione
            intIDDettOrdineRiManif = 0

            ' For serial or lot components the run is flagged for later serial entry. The supplier
            ' is cleared (Nothing makes the Integer id 0), so these unloads carry no supplier.
            If intIDTipologia = 2 Or intIDTipologia = 3 Then 'articolo con seriali o lotti
                bitCaricaSeriali = True

                intIDAnagraficaFornitore = Nothing
                strFornitore = Nothing
            End If

            ' With the option checked, a serial component is unloaded as CInt(quantity) separate
            ' movements of quantity 1: for example, 6 gives six movements. Every other component,
            ' or every component when the option is clear, gets one movement for the whole
            ' quantity.
            If opzScaricaInProdElemSeriali.Checked Then
                If intIDTipologia = 3 Then 'articolo con seriali
                    For k = 1 To CInt(QtaScaricoMaga)
                        ' In component unloads the slot after the supplier name gets 0 and the
                        ' next slot gets the unload quantity. Each unload also carries the
                        ' finished product's id, production code and serial or lot.
                        SQL_InserisciMovimentiElementiAssemblato(dteDataMOvimProd, intIDCategoriaProd, strDescrizCategProd,
                                                         intIDArtProd, strCodArtProd, strDescrArtCompon, intIDAnagraficaFornitore,
                                                         strFornitore, valGiacMagamCaricoProd, 1, prezzoFornFattArt,
                                                         strGen, intAnnoDocumento, dblGiacCorrSerCaricoSerReso, intNumFatturaDoc,
                                                         intNumElemComposto, intIDDettOrdineRiManif, bitImpAutoFatt, intIDMagazzino, bytIDImmagineArtProd,
                                                         IDCodIVA_ART_Prod, AliqIVA_ART_Prod, intIDTipoConto, "SCARICO", "", Nothing,
                                                         intIDTipologia, 0, 0, 0, 0, Nothing, Nothing, 0, strDescMaga,
                                                         intNumRigo, strTipoConto, intIDArticolo, intCodProduzione, strSerialeLottoArtInProduzione, Nothing, 0, Nothing)
                    Next
                Else
                    SQL_InserisciMovimentiElementiAssemblato(dteDataMOvimProd, intIDCategoriaProd, strDescrizCategProd,
                                                         intIDArtProd, strCodArtProd, strDescrArtCompon, intIDAnagraficaFornitore,
                                                         strFornitore, valGiacMagamCaricoProd, QtaScaricoMaga, prezzoFornFattArt,
                                                         strGen, intAnnoDocumento, dblGiacCorrSerCaricoSerReso, intNumFatturaDoc,
                                                         intNumElemComposto, intIDDettOrdineRiManif, bitImpAutoFatt, intIDMagazzino, bytIDImmagineArtProd,
                                                         IDCodIVA_ART_Prod, AliqIVA_ART_Prod, intIDTipoConto, "SCARICO", "", Nothing,
                                                         intIDTipologia, 0, 0, 0, 0, Nothing, Nothing, 0, strDescMaga,
                                                         intNumRigo, strTipoConto, intIDArticolo, intCodProduzione, strSerialeLottoArtInProduzione, Nothing, 0, Nothing)
                End If
            Else
                SQL_InserisciMovimentiElementiAssemblato(dteDataMOvimProd, intIDCategoriaProd, strDescrizCategProd,
                                                         intIDArtProd, strCodArtProd, strDescrArtCompon, intIDAnagraficaFornitore,
                                                         strFornitore, valGiacMagamCaricoProd, QtaScaricoMaga, prezzoFornFattArt,
                                                         strGen, intAnnoDocumento, dblGiacCorrSerCaricoSerReso, intNumFatturaDoc,
                                                         intNumElemComposto, intIDDettOrdineRiManif, bitImpAutoFatt, intIDMagazzino, bytIDImmagineArtProd,
                                                         IDCodIVA_ART_Prod, AliqIVA_ART_Prod, intIDTipoConto, "SCARICO", "", Nothing,
                                                         intIDTipologia, 0, 0, 0, 0, Nothing, Nothing, 0, strDescMaga,
                                                         intNumRigo, strTipoConto, intIDArticolo, intCodProduzione, strSerialeLottoArtInProduzione, Nothing, 0, Nothing)
            End If

            ' The component's stock is refreshed once all of its movements are written, before the
            ' next component is handled.
            SQL_AggiornaGiacenzaInTabArticoli(intIDArtProd)
        Next

        Dim prezzoFornArtNoFatt As Single = SQL_RicavaPrzAcq(intIDArticolo)
        'Inserimento movimenti di carico per prodotto assemblato
        strGen = "Art. in Produzione " & Trim(txtCodArticolo.Text) & " Cod. Prod. " & intCodProduzione
        ' The produced quantity goes into the slot the unloads leave at 0, and the next slot gets
        ' 0, mirroring the unload calls.
        valGiacMagamCaricoProd = intQtaDaProdurre

        If Len2(txtPrzListinoCostr.Text) = 0 Then
            prezzoFornCarico = 0
        Else
            prezzoFornCarico = Trim(txtPrzListinoCostr.Text)
        End If

        Dim s As String
        Dim IDCategoria As Integer
        ' With no category text, or a category that no longer exists, the load uses id 0 and an
        ' empty description.
        If Len2(cmbCat.Text) = 0 Then
            IDCategoria = 0
            s = ""
        Else
            IDCategoria = cmbCat.SelectedValue
            If Not SQL_VerifEsistenzaCategoria(IDCategoria) Then
                IDCategoria = 0
                s = ""
            Else
                s = SQL_RicavacategoriaXID(IDCategoria)
            End If
        End If

        intIDTipoConto = Convert.ToInt32(txtIDcontoAcq.Text)
        strTipoConto = SQL_RicavaTipologiaConto(intIDTipoConto)

        ' The load carries the finished product's own VAT code and rate, not those of the last
        ' component unloaded above.
        IDCodIVA_ART_Prod = Convert.ToInt32(cmbCodiceIVA.SelectedValue)
        AliqIVA_ART_Prod = SQL_RicavaAliqIva(IDCodIVA_ART_Prod)

        ' The load price is whatever txtTotImportoNC shows, converted back from its formatted
        ' text. It includes cost lines and is per piece, because the grid quantities are per
        ' piece: components worth 50.00 give 50.00 whatever the quantity.
        prezzoFornCarico = Convert.ToDecimal(txtTotImportoNC.Text)

        ' The finished product's own tipologia goes on the load, while each unload carries its
        ' component's tipologia.
        Dim intIDTipologiaArt As Integer = SQL_RicavaIDTipologiaArticolo(intIDArticolo)

        ' Own production has no supplier: id 0 and the fixed name "Produzione Propria" go at the
        ' end of the load call. The slots the unloads use for supplier id and name get
        ' intIDDBTNarrativa (0) and an empty strTipoDDTFattura.
        intIDAnagraficaFornitore = 0

        strFornitore = "Produzione Propria"
        strTipoDDTFattura = ""
        intIDDBTNarrativa = 0

        ' The load carries the serial or lot and the expiry in the slots where unloads pass an
        ' empty string and Nothing, plus the production date near the end.
        SQL_InserisciMovimentiElementiAssemblato(dteDataMOvimProd, IDCategoria, s,
                                                 intIDArticolo, Trim(txtCodArticolo.Text),
                                                 Trim(txtDescrizione.Text), intIDDBTNarrativa,
                                                 strTipoDDTFattura, valGiacMagamCaricoProd,
                                                 0, prezzoFornCarico, strGen, intAnnoDocumento, dblGiacCorrSerCaricoSerReso,
                                                 intNumFatturaDoc, intNumElemComposto, intIDDettOrdineRiManif,
                                                 bitImpAutoFatt, intIDMagazzino, bytIDImmagineArtProd,
                                                 IDCodIVA_ART_Prod, AliqIVA_ART_Prod, intIDTipoConto, "CARICO", strSerialeLottoArtInProduzione, DataScadenzaArtInProduzione,
                                                 intIDTipologiaArt, 0, 0, 0, 0, Nothing, Nothing, 0, strDescMaga,
                                                 intNumRigo, strTipoConto, intIDArticolo, intCodProduzione, Nothing, DataProduzioneArtInProduzione, intIDAnagraficaFornitore, strFornitore)

        ' Refreshes the finished product's stock after its load has been written.
        SQL_AggiornaGiacenzaInTabArticoli(intIDArticolo)


    End Sub

    Private Sub cmbMagArtComposti_GotFocus(sender As Object, e As EventArgs) Handles cmbMagArtComposti.GotFocus

        ' The highlight is set on focus and cleared on LostFocus, the same pattern used by the
        ' other GotFocus and LostFocus handlers.
        YellowColor(cmbMagArtComposti)

    End Sub

    Private Sub cmbMagArtComposti_LostFocus(sender As Object, e As EventArgs) Handles cmbMagArtComposti.LostFocus
        WhiteColor(cmbMagArtComposti)
    End Sub

    ''' <summary>
    ''' Opens the warehouse table and then repopulates the combo. If a warehouse was picked
    ''' (intElementoSel not 0), it is selected; otherwise the combo gets the text saved from
    ''' cmbMagArtComposti before the dialog, or nothing. Any exception ends the handler silently.
    ''' </summary>
    Private Sub btnSelMagArtComp_Click(sender As Object, e As EventArgs) Handles btnSelMagArtComp.Click
        Try
            intElementoSel = 0
            Dim strAppoggio As String
            strAppoggio = cmbMagArtComposti.Text
            AperturaForm.visTabMagazzini()
            PopolaCmbMagArtComposti()
            ' For an Integer, Nothing is 0, so both tests check the same thing.
            If intElementoSel = Nothing Or intElementoSel = 0 Then
                If Len2(strAppoggio) = 0 Then
                    cmbMagArtComposti.Text = vbNullString
                Else
                    cmbMagArtComposti.Text = strAppoggio
                End If
            Else
                cmbMagArtComposti.SelectedValue = intElementoSel
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtMisure_LostFocus(sender As Object, e As EventArgs) Handles txtMisure.LostFocus
        WhiteColor(txtMisure)
    End Sub

    Private Sub txtMisure_GotFocus(sender As Object, e As EventArgs) Handles txtMisure.GotFocus
        YellowColor(txtMisure)
    End Sub

    Public Sub ConteggioTotArticoli()
        ' Shows in the label the article count returned by ContaNumRecord_Articoli, called with no
        ' filter.
        lblNumArt.Text = ContaNumRecord_Articoli(Nothing)
    End Sub

    Private Sub cmbTipologiaArticolo_GotFocus(sender As Object, e As EventArgs) Handles cmbTipologiaArticolo.GotFocus
        YellowColor(cmbTipologiaArticolo)
    End Sub

    Private Sub cmbTipologiaArticolo_LostFocus(sender As Object, e As EventArgs) Handles cmbTipologiaArticolo.LostFocus
        WhiteColor(cmbTipologiaArticolo)
    End Sub

    ''' <summary>
    ''' Maps the displayed type name to its id, 0 to 5, and applies it with
    ''' SelezionaTipologiaArticolo. Text that matches no case leaves the Integer at 0, which is the
    ''' same as "Articolo con Magazzino".
    ''' </summary>
    Private Sub cmbTipologiaArticolo_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbTipologiaArticolo.SelectionChangeCommitted
        Dim strNomeTipologia As String = Trim(cmbTipologiaArticolo.Text)

        Dim intIDTipologiaSelArt As Integer

        Select Case strNomeTipologia
            Case "Articolo con Magazzino"
                intIDTipologiaSelArt = 0

            Case "Articolo Assemblato"
                intIDTipologiaSelArt = 1

            Case "Articolo Con Lotti/Scadenze"
                intIDTipologiaSelArt = 2

            Case "Articolo con Numero Seriale"
                intIDTipologiaSelArt = 3

            Case "Articolo Taglie e Colori"
                intIDTipologiaSelArt = 4

            Case "Articolo/Servizio Senza Magazzino"
                intIDTipologiaSelArt = 5

        End Select

        SelezionaTipologiaArticolo(intIDTipologiaSelArt)

    End Sub

End Class
