Imports System
Imports System.IO.File
Imports System.Data.SqlClient
Imports System.Math
Imports System.Globalization.NumberStyles
Imports System.Globalization.CultureInfo
Imports Microsoft.Reporting.WinForms
Imports Newtonsoft.Json.Linq


Partial Public Class Form_Documenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the electronic-invoice panel and the included-documents grid for the given document,
    ''' then updates the reference boxes. It acts only for document type 12, or for type 2 when
    ''' strTipoFatt is FIMM, FACC or FNDA. Every other combination returns before any query runs.
    ''' </summary>
    Public Sub LeggiDatiInTabElencoFatturePA(ByVal intIDDocumento As Integer)

        If intTipoDocumento <> 2 And intTipoDocumento <> 12 Then Exit Sub

        ' Type 12 passes with any invoice kind. Type 2 must also have one of the three kinds.
        If intTipoDocumento = 2 Then
            If strTipoFatt <> "FIMM" And strTipoFatt <> "FACC" And strTipoFatt <> "FNDA" Then Exit Sub
        End If


        Dim strCercaInTabElencoFatture As String
        ' Rows come back in ID order and each one overwrites the same controls, so when several
        ' rows match the document, the panel shows the row with the highest ID.
        strCercaInTabElencoFatture = "SELECT * FROM TabElencoFatturePA " _
       & " WHERE ID >'0' AND IDDocumento = '" & intIDDocumento & "' ORDER BY ID"

        Dim DtsTabElencoFatture As New DataSet
        DtsTabElencoFatture = cl._DataSet(strCercaInTabElencoFatture, "TabElencoFatturePA")

        Dim strDenomFornitore As String

        strDenomFornitore = Trim(clFatt.strDenominazione).ToString

        With DtsTabElencoFatture
            For ii = 0 To .Tables(0).Rows.Count - 1

                ''codifica tipo documento fatturaPA
                Dim strCod As String
                ' A stored code takes priority, and its description is looked up in
                ' TabCodificaFattPA. If the lookup finds no row, or the column is NULL, the
                ' description box is left empty.
                strCod = .Tables(0).Rows(ii).Item("CodTipoDocumento").ToString
                If Len2(strCod) Then
                    txtCodificaTipoDoc_FattPA.Text = strCod
                    Dim objDescr As Object = EseguiScalareConParametro("SELECT Descrizione FROM TabCodificaFattPA WHERE Codifica = @Codifica", "@Codifica", strCod)
                    If objDescr Is Nothing OrElse IsDBNull(objDescr) Then
                        txtDescrizioneDoc_FattPA.Text = ""
                    Else
                        txtDescrizioneDoc_FattPA.Text = objDescr.ToString
                    End If

                Else 'codice non trovato..
                    ' With no stored code, a default is chosen from the document type. Type 2 with
                    ' FIMM or FACC gets TD01 "fattura", type 2 with FNDA gets TD05 "nota di
                    ' debito", and type 12 gets TD04 "nota di credito". The guard at the top
                    ' already limits type 2 to these three kinds.
                    If intTipoDocumento = 2 Then
                        Select Case strTipoFatt
                            Case "FIMM", "FACC"
                                txtCodificaTipoDoc_FattPA.Text = "TD01"
                                txtDescrizioneDoc_FattPA.Text = "fattura"
                            Case "FNDA"
                                txtCodificaTipoDoc_FattPA.Text = "TD05"
                                txtDescrizioneDoc_FattPA.Text = "nota di debito"
                            Case Else
                                ''niente..
                        End Select

                    ElseIf intTipoDocumento = 12 Then
                        txtCodificaTipoDoc_FattPA.Text = "TD04"
                        txtDescrizioneDoc_FattPA.Text = "nota di credito"
                    End If

                End If

                ' These cells are assigned without ToString, so the CausaleFatturaPA, ID and
                ' IDDocumento columns must hold values for the assignments to succeed.
                txtCausaleDocumento.Text = .Tables(0).Rows(ii).Item("CausaleFatturaPA")


                txtIDFattPA.Text = .Tables(0).Rows(ii).Item("ID")
                txtIDDoc.Text = .Tables(0).Rows(ii).Item("IDDocumento")

                Dim nNumFatt As String
                nNumFatt = .Tables(0).Rows(ii).Item("NumDoc").ToString
                Dim nDocDiRif As String
                nDocDiRif = Trim(.Tables(0).Rows(ii).Item("DocDiRiferimento").ToString)


                ''classifica condizioni pagamento

                Dim strConf As String
                ' Only TP01 and TP02 are recognised. Any other value falls to TP03 "Anticipo", and
                ' so does a NULL column, which becomes "" after ToString and Trim.
                strConf = Trim(.Tables(0).Rows(ii).Item("CondizioniPagamento").ToString)

                If strConf = "TP01" Then
                    lblCondizioniPagamento.Text = "TP01"
                    txtCondizioniPagamento.Text = "Pagamento a rate"
                ElseIf strConf = "TP02" Then
                    lblCondizioniPagamento.Text = "TP02"
                    txtCondizioniPagamento.Text = "Pagamento completo"
                Else
                    lblCondizioniPagamento.Text = "TP03"
                    txtCondizioniPagamento.Text = "Anticipo"
                End If

                ' The combos receive the stored text unchanged. A NULL column arrives as an empty
                ' string through ToString.
                cmbEsigibilitàIVA.Text = .Tables(0).Rows(ii).Item("EsigibilitàIVA").ToString
                cmbCodiceRit.Text = .Tables(0).Rows(ii).Item("CausalePagamRitenuta").ToString
                cmbTipoRItenuta.Text = .Tables(0).Rows(ii).Item("TipoRitenuta").ToString

                cmbFormatoTrasmissione.Text = .Tables(0).Rows(ii).Item("FormatoTrasmissione").ToString
                cmbCodiceValuta.Text = .Tables(0).Rows(ii).Item("CodiceValuta").ToString

                Dim strBollo As String

                ' Only the exact text "SI" marks virtual stamp duty. It checks the box, copies
                ' "SI" into txtBollaVirtuale and unlocks the amount field, the same three settings
                ' that chkBolloVirtuale_Click applies.
                strBollo = .Tables(0).Rows(ii).Item("BolloVirtuale").ToString

                If strBollo = "SI" Then
                    chkBolloVirtuale.Checked = True
                    txtBollaVirtuale.Text = "SI"
                    txtImportoBollo.ReadOnly = False           '' sblocca campo importo bollo
                    txtImportoBollo.BackColor = System.Drawing.Color.White
                Else
                    chkBolloVirtuale.Checked = False
                    txtBollaVirtuale.Text = ""
                    txtImportoBollo.ReadOnly = True            '' blocca campo importo bollo
                    txtImportoBollo.BackColor = System.Drawing.Color.Gainsboro
                End If
                ' A NULL amount shows 0. Any other value is shown with two decimals in the current
                ' regional format, so 2 becomes "2,00" under Italian settings.
                If .Tables(0).Rows(ii).Item("ImportoBollo") Is DBNull.Value Then
                    txtImportoBollo.Text = 0
                Else
                    txtImportoBollo.Text = FormatNumber(.Tables(0).Rows(ii).Item("ImportoBollo"), 2)
                End If

                txtRiferimentoAmministrazione.Text = .Tables(0).Rows(ii).Item("CodRifAmministrativoCedente").ToString
            Next
        End With


        Dim strCercaInTabInclusi As String
        ' In the second phase, each included document is read through a data reader opened with
        ' CloseConnection, so closing the reader also closes its connection.
        strCercaInTabInclusi = "SELECT * FROM TabDocInclusiFatturePA " _
       & "WHERE (IDDocumento = '" & intIDDocumento & "') "

        Dim ObjCmd = cl._command_for_SqlDataReader(strCercaInTabInclusi)

        Using reader6 As SqlDataReader = ObjCmd.ExecuteReader(CommandBehavior.CloseConnection)
        While reader6.Read


            Dim ID, IDDocumento, IDDocIncluso, IDTipoDoc As Integer
            Dim DescrizioneDoc, NumDoc, NumItem, CodCommessa, CodiceCup, CodiceCig As String
            Dim DataDoc As Date

            ' The integer columns and DataDoc are cast directly, with no null check, so these
            ' columns must hold values. The text columns go through ToString, which turns NULL
            ' into "".
            ID = reader6("ID")
            IDDocumento = reader6("IDDocumento")
            IDDocIncluso = reader6("IDDocIncluso")
            IDTipoDoc = reader6("IDTipoDoc")
            DescrizioneDoc = reader6("DescrizioneDoc").ToString
            NumDoc = reader6("NumDoc").ToString
            DataDoc = reader6("DataDoc")
            NumItem = reader6("NumItem").ToString
            CodCommessa = reader6("CodCommessa").ToString
            CodiceCup = reader6("CodiceCup").ToString
            CodiceCig = reader6("CodiceCIG").ToString
            ' Each record is copied into locals and handed to InsIn_dgDocInclusiFattPA, one call
            ' per row read.
            InsIn_dgDocInclusiFattPA(ID, IDDocIncluso, IDTipoDoc, DescrizioneDoc, NumDoc, DataDoc, NumItem, CodCommessa, CodiceCup, CodiceCig)
        End While
        End Using

        ' Runs last, after both the panel and the included-documents grid have been filled.
        AbilitaDIsabilitaCaselleRIferimento()
    End Sub

    ''' <summary>
    ''' Runs a parameterised query and returns the first column of the first row, or Nothing when
    ''' there are no rows. The reader is opened with CloseConnection and disposed by Using, so the
    ''' connection closes on both exits, including the early Return inside the block. Callers must
    ''' therefore check for both Nothing and DBNull.
    ''' </summary>
    Private Function EseguiScalareConParametro(ByVal strSql As String, ByVal strNomeParametro As String, ByVal valore As Object) As Object
        Dim cmdPar = cl._command_for_SqlDataReader(strSql)
        cmdPar.Parameters.AddWithValue(strNomeParametro, valore)
        Using rdPar As SqlDataReader = cmdPar.ExecuteReader(CommandBehavior.CloseConnection)
            If rdPar.Read() Then Return rdPar(0)
        End Using
        Return Nothing
    End Function

    Private Sub txtImportoBollo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImportoBollo.GotFocus
        YellowColor(txtImportoBollo)
    End Sub

    ''' <summary>
    ''' Leaving the box normalises the amount. An empty box or a lone comma becomes 0, any other
    ''' text is converted to Decimal using the current culture, and the result is redisplayed with
    ''' two decimals, so "2,5" becomes "2,50".
    ''' </summary>
    Private Sub txtImportoBollo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImportoBollo.LostFocus
        WhiteColor(txtImportoBollo)

        Dim dImportoBollo As Decimal

        If Len2(txtImportoBollo.Text) = 0 Then
            dImportoBollo = 0
        ElseIf txtImportoBollo.Text = "," Then
            dImportoBollo = 0
        Else
            dImportoBollo = txtImportoBollo.Text
        End If


        txtImportoBollo.Text = FormatNumber(dImportoBollo, 2)
    End Sub

    ''' <summary>
    ''' Accepts digits (character codes 48 to 57), backspace, Ctrl+X, comma and period. Any other
    ''' key is replaced by Chr(0) in place of the typed character.
    ''' </summary>
    Private Sub txtImportoBollo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImportoBollo.KeyPress
        Dim inputchar As Short

        inputchar = Asc(e.KeyChar)
        If inputchar < 48 And inputchar <> 24 And inputchar <> 8 And inputchar <> 44 And inputchar <> 46 Then
            '24 = CTRL+X;          8 = BACKSPACE;       44 = VIRGOLA ","  ;        46 = punto  "."
            inputchar = 0
        ElseIf inputchar > 57 Then
            inputchar = 0
        End If
        ' A period is turned into a comma, so either key types the decimal separator: typing "2.5"
        ' produces "2,5".
        If e.KeyChar = "." Then inputchar = 44

        ' A comma is refused when the text already contains one anywhere, which keeps at most one
        ' decimal separator.
        If inputchar = 44 And txtImportoBollo.Text.IndexOf(",") >= 0 Then
            inputchar = 0
        End If

        e.KeyChar = Chr(inputchar)
    End Sub

    ''' <summary>
    ''' Unchecking clears the "SI" marker and locks the amount box, but leaves the amount text as it
    ''' was.
    ''' </summary>
    Private Sub chkBolloVirtuale_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBolloVirtuale.Click

        If chkBolloVirtuale.Checked = True Then
            txtBollaVirtuale.Text = "SI"
            txtImportoBollo.ReadOnly = False           '' sblocca campo importo bollo
            txtImportoBollo.BackColor = System.Drawing.Color.White
        Else
            txtBollaVirtuale.Text = ""
            txtImportoBollo.ReadOnly = True            '' blocca campo importo bollo
            txtImportoBollo.BackColor = System.Drawing.Color.Gainsboro
        End If


    End Sub

    ''' <summary>
    ''' Uses the same convention as virtual stamp duty: "SI" when checked, an empty string
    ''' otherwise.
    ''' </summary>
    Private Sub cchkRitenutaCassa_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRitenutaCassa.Click
        If chkRitenutaCassa.Checked = True Then
            txtRitenutaCassa.Text = "SI"
        Else
            txtRitenutaCassa.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Requires the electronic-invoice module to be enabled and the document to be saved, meaning
    ''' intIDDocumento is non-zero. Next it compares the stored taxable total with the one on
    ''' screen, then saves the panel data, opens GenFattSelezionate for this document only, and
    ''' finally refreshes the owner archive.
    ''' </summary>
    Private Sub btnCReaFatturaPA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCReaFatturaPA.Click

        If ModuloFatturaElettronica = 0 Then
            MessageBoxAutoClose.Show("Modulo Fattura Elettronica non abilitato!", "attenzione")
            Exit Sub
        End If

        If intIDDocumento = 0 Then
            MessageBoxAutoClose.Show("Funzione disponibile solo dopo la registrazione del documento", "attenzione")
            Exit Sub
        End If

        Try
            ' A mismatch means the screen differs from the saved document: stored 100,00 against
            ' 120,00 on screen stops here. If either value fails to convert, the exception is
            ' swallowed and generation continues.
            If cl._sqlScalar_dec("Select TotaleImponibile from TabDocumenti WHERE IDDocumento = '" & intIDDocumento & "'") <> Convert.ToDecimal(txtTotImponibile.Text) Then
                MessageBoxAutoClose.Show("Modificare prima il documento!", "attenzione")
                Exit Sub
            End If
        Catch ex As Exception

        End Try

        ' Runs before the dialog opens, so whatever it writes is already stored when
        ' GenFattSelezionate receives the ID.
        RegistraInTabElencoFatturePA()

        ' The collection holds only this document's ID. It is cleared after the modal dialog
        ' returns, and the dialog result is not inspected.
        Dim miaLista As New Microsoft.VisualBasic.Collection
        miaLista.Add(intIDDocumento)

        Dim frmSel As New GenFattSelezionate
        Dim risultato As DialogResult
        With frmSel
            .Owner = Me
            .CollectionDocSelect = miaLista

            risultato = .ShowDialog()
        End With


        miaLista.Clear()

        ' The sent/generated column is refreshed only when the owner form is named
        ' ArchivioDocumenti. Any other owner is left alone.
        If Owner.Name = "ArchivioDocumenti" Then
            CType(Owner, ArchivioDocumenti)._AggiornaColonnaInviatoGenerato()
        End If


    End Sub

    Private Sub txtRiferimentoAmministrazione_GotFocus(sender As Object, e As EventArgs) Handles txtRiferimentoAmministrazione.GotFocus
        YellowColor(txtRiferimentoAmministrazione)
    End Sub

    Private Sub txtRiferimentoAmministrazione_LostFocus(sender As Object, e As EventArgs) Handles txtRiferimentoAmministrazione.LostFocus
        WhiteColor(txtRiferimentoAmministrazione)
    End Sub

    Private Sub Form_Documenti_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Maximises the form only when the saved chkMaxDocVendita setting is on, then gives focus
        ' to txtNomInModifica.
        If _VisStatoCheckBox("chkMaxDocVendita", "") = True Then Me.WindowState = FormWindowState.Maximized
        txtNomInModifica.Focus()
    End Sub

    Private Sub btnInsDatiVeicoliInDoc_Click(sender As Object, e As EventArgs) Handles btnInsDatiVeicoliInDoc.Click
        AggiungiDatiVeicoliInDoc()

    End Sub

    ''' <summary>
    ''' Builds a free-text description from the vehicle fields and appends it to dgDettagli as a row
    ''' with no article and zero prices. Empty fields are skipped, and Marca and Targa each start a
    ''' new line. With Marca "M1", Targa "T1" and the rest empty, the text is "Dati Veicolo: ",
    ''' newline, "- Marca: M1 ", newline, "- Targa: T1", with the final space removed by Trim.
    ''' </summary>
    Public Sub AggiungiDatiVeicoliInDoc()
        Dim nStringaDatiVeicolo As New System.Text.StringBuilder
        Dim str As String

        Dim strTarga As String = Trim(txtTarga.Text)
        Dim strTelaio As String = Trim(txtTelaio.Text)
        Dim strMarca As String = Trim(cmbMarca.Text)
        Dim strModello As String = Trim(txtModelloAuto.Text)
        Dim strKmPerc As String = Trim(txtKMPercorsi.Text)
        Dim intCodTemp As Integer = 99

        ' Comparing a String with Nothing treats the empty string as equal, so fields left blank
        ' after Trim are skipped.
        If strMarca <> Nothing Then
            nStringaDatiVeicolo.Append(vbNewLine & "- Marca: " & strMarca & " ")
        End If

        If strModello <> Nothing Then
            nStringaDatiVeicolo.Append("- Modello: " & strModello & " ")
        End If

        If strTarga <> Nothing Then
            nStringaDatiVeicolo.Append(vbNewLine & "- Targa: " & strTarga & " ")
        End If

        If strTelaio <> Nothing Then
            nStringaDatiVeicolo.Append("- Telaio: " & strTelaio & " ")
        End If

        If strKmPerc <> Nothing Then
            nStringaDatiVeicolo.Append("- KM: " & strKmPerc & " ")
        End If

        str = "Dati Veicolo: " & nStringaDatiVeicolo.ToString.Substring(0)

        ' The check uses the builder and not str, because str always holds the "Dati Veicolo: "
        ' prefix. When every field is empty, a message is shown and no row is added.
        If Len2(nStringaDatiVeicolo.ToString.Substring(0)) = 0 Then
            MessageBoxAutoClose.Show("Dati veicolo non presenti" _
                                     , "attenzione")
            Return
        End If

        ''''inserisce in dgDettagli senza aprire alcuna form

        Dim nCodArticolo As String
        Dim strCateg As String
        Dim nQta As String
        Dim n As Long
        Dim nPrz4Dec, nPrzivaEsc, nPrzIvaIncl As Decimal
        nCodArticolo = ""
        nQta = 1

        Dim nUnitaM As String
        nUnitaM = ""

        Dim nTipoRigo As String
        Dim strNumDoc As String
        strCateg = ""

        Dim nTipoPagam As Integer
        Dim nListino As Integer
        nTipoPagam = 0
        nListino = 0

        Dim nCodIva As Integer
        Dim nCatArticoli As Integer
        Dim nCodTipoConto As Integer
        Dim nPrzAcquisto, nPrzAcquistoIvato As Decimal
        Dim boolClacRIt As Boolean
        boolClacRIt = False
        Dim boolFocoArt As Object
        Dim intIDConto As Integer

        nTipoRigo = Trim(str)
        ' The document number stored on the row is txtNumDoc followed directly by the text of
        ' cmbNr2.
        strNumDoc = Trim(txtNumDoc.Text) & Trim(cmbNr2.Text)


        nQta = 1


        nPrz4Dec = 0
        nPrzivaEsc = 0
        nPrzIvaIncl = 0
        nCodIva = 0
        nCatArticoli = 0
        nCodTipoConto = 0
        nPrzAcquisto = 0
        nPrzAcquistoIvato = 0

        n = 0
        ' Reads the selected cost centre and assigns it to an Integer, so cmbCentriDiCosto must
        ' have a selection.
        Dim intCentroDiCosto As Integer = cmbCentriDiCosto.SelectedValue

        Dim lunghezza As Integer = 0

        ' RowCount is read before Rows.Add and then used as the index of every cell written below.
        lunghezza = dgDettagli.RowCount

        dgDettagli.Rows.Add()


        ' The row gets no article (empty code, IDArticolo 0), quantity 1, zero prices, discounts
        ' and purchase costs, plus the current document ID, year and cost centre.
        dgDettagli.Item(nCol_IDDocumento, lunghezza).Value = intIDDocumento
        dgDettagli.Item(nCol_NumDoc, lunghezza).Value = strNumDoc
        dgDettagli.Item(nCol_CodArticolo, lunghezza).Value = nCodArticolo
        dgDettagli.Item(nCol_categoria, lunghezza).Value = strCateg
        dgDettagli.Item(nCol_Descrizione, lunghezza).Value = nTipoRigo
        dgDettagli.Item(nCol_UnitàM, lunghezza).Value = nUnitaM
        ' nCol_IDCodIva, nCol_Magazzino and nCol_IDTipoConto are assigned twice in this block. The
        ' later assignments, all 0, are the ones that remain.
        dgDettagli.Item(nCol_IDCodIva, lunghezza).Value = nCodIva
        dgDettagli.Item(nCol_IDTipoConto, lunghezza).Value = intIDConto
        dgDettagli.Item("col_ModArticolo", lunghezza).Value = My.Resources.edita_InRigaDIsabled

        dgDettagli.Item(nCol_StoricoPrz, lunghezza).Value = ""
        dgDettagli.Item(ncol_ModListino, lunghezza).Value = ""

        dgDettagli.Item(nCol_Magazzino, lunghezza).Value = ""
        dgDettagli.Item("colIDMagazzino", lunghezza).Value = 0
        dgDettagli.Item(nCol_AliquotaIVA, lunghezza).Value = ""
        dgDettagli.Item(ncol_CentroDiCosto, lunghezza).Value = ""
        dgDettagli.Item(ncol_TipoConto, lunghezza).Value = ""

        dgDettagli.Item(nCol_Quantità, lunghezza).Value = Convert.ToString(nQta)
        dgDettagli.Item(nCol_Listino, lunghezza).Value = nListino
        dgDettagli.Item(ncol_IDCentroDiCosto, lunghezza).Value = intCentroDiCosto
        dgDettagli.Item(nCol_PrzUnit4dec, lunghezza).Value = nPrz4Dec
        dgDettagli.Item(nCol_PrzIvaEscl, lunghezza).Value = nPrzivaEsc
        dgDettagli.Item(ncol_PrzIvaIncl, lunghezza).Value = nPrzIvaIncl
        dgDettagli.Item(nCol_Sconto1, lunghezza).Value = 0
        dgDettagli.Item(nCol_Sconto2, lunghezza).Value = 0
        dgDettagli.Item(nCol_Sconto3, lunghezza).Value = 0
        dgDettagli.Item(nCol_IDarticolo, lunghezza).Value = 0
        dgDettagli.Item(nCol_IDCodIva, lunghezza).Value = nCodIva
        dgDettagli.Item(nCol_Anno, lunghezza).Value = intAnnoDocumento
        dgDettagli.Item(nCol_IDCategorie, lunghezza).Value = nCatArticoli
        dgDettagli.Item(nCol_Provv, lunghezza).Value = 0
        dgDettagli.Item(nCol_percentRic, lunghezza).Value = 0
        dgDettagli.Item(nCol_prezzoAcquisto, lunghezza).Value = nPrzAcquisto
        dgDettagli.Item(ncol_przAcquistoIvato, lunghezza).Value = nPrzAcquistoIvato
        dgDettagli.Item(nCol_CalcRitAcconto, lunghezza).Value = boolClacRIt
        dgDettagli.Item(nCol_Magazzino, lunghezza).Value = 0
        dgDettagli.Item(nCol_IDTipoConto, lunghezza).Value = 0

        ' The formatting helpers run before the lot serial and expiry cells are set to Nothing and
        ' before the article-type cell is set. CalcoliInDettagli then recomputes the finished row.
        FormattaCellaLottiEScadenze(lunghezza, 0)
        FormattaCellaPrezziEImporti(lunghezza)

        dgDettagli.Item(ncol_SerialeLotto, lunghezza).Value = Nothing
        dgDettagli.Item(ncol_DataScadLotto, lunghezza).Value = Nothing


        dgDettagli.Item(ncol_IDTipologiaArt, lunghezza).Value = intCodTemp

        CalcoliInDettagli(lunghezza)
        dgDettagli.Refresh()
    End Sub

    ''' <summary>
    ''' Finds articles by their alternate code. A valid name must be entered first, an empty box
    ''' only regains focus, and only Enter goes further. The exact-match count then decides the
    ''' path: none leads to a prefix search or the offer to create an article, several open the
    ''' selection list, and exactly one is inserted directly.
    ''' </summary>
    Private Sub txtCodMultiplo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodMultiplo.KeyDown

        If VerificaInserimentoNominativo() = False Then Exit Sub

        Dim nListino As Integer

        nListino = Convert.ToInt32(cmbListino.SelectedValue)
        ' This check runs before the Enter test, so with an empty box every key press just returns
        ' focus to it.
        If Len2(txtCodMultiplo.Text) = 0 Then
            txtCodMultiplo.Focus()
            Exit Sub
        End If

        If e.KeyCode <> Keys.Enter Then Exit Sub

        Dim nConta As Integer

        ' The trimmed code is passed as a parameter. The count covers exact matches only.
        nConta = Convert.ToInt32(EseguiScalareConParametro("SELECT COUNT (*) FROM ARTICOLI WHERE CodiceMultiplo = @CodMultiplo", "@CodMultiplo", Trim(txtCodMultiplo.Text)))

        If nConta = 0 Then

            ' LIKE with the appended '%' matches codes that start with the typed text, so "AB"
            ' matches "AB1" and "ABX". Any match opens the list in starts-with mode.
            Dim nContaSimili As Integer = Convert.ToInt32(EseguiScalareConParametro(" SELECT COUNT(*) FROM  ARTICOLI WHERE CodiceMultiplo LIKE @CodMultiplo + '%'", "@CodMultiplo", Trim(txtCodMultiplo.Text)))
            If nContaSimili > 0 Then

                Dim frmSelArt As New selezionaArt
                With frmSelArt
                    .Owner = Me
                    .opzCheInizianoPer.Checked = True
                    .txtCodMultiplo.Text = txtCodMultiplo.Text
                    ' Passes the document type, whether prices are entered VAT-inclusive, and the
                    ' selected price list.
                    .DocAttivo(intTipoDocumento, opzInsPrzIvato.Checked, nListino, Nothing, Nothing)
                    .Text = My.Application.Info.Title & " - Elenco Articoli"
                    .saltaUltimoFocus = True
                    .txtCodMultiplo.Focus()
                    .ShowDialog()
                End With
                txtCodMultiplo.Focus()
            Else

                Dim risp As DialogResult = MessageBox.Show("Codice Multiplo non trovato. " + vbNewLine _
                                                     & "Si desidera Registrare un Nuovo Articolo e inserirlo nel documento?" + vbNewLine _
                                                     & "Si: Registra e inserisci " + vbNewLine _
                                                     & "No: Chiudi", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                ' Yes opens the article form in new-article mode with the typed code prefilled,
                ' but only for users who pass verificaPrivilegi(3, intIDUtenteConnesso). For
                ' anyone else nothing more happens.
                If risp = DialogResult.Yes Then

                    Dim strDescrArt As String

                    strDescrArt = Trim(txtCodMultiplo.Text)
                    Dim frmA As Form_Articoli = New Form_Articoli

                    If verificaPrivilegi(3, intIDUtenteConnesso) = True Then

                        With frmA

                            .Text = "Anagrafica Articoli" & " - " & My.Application.Info.Title
                            .Owner = Me
                            ' The filter flag stays 0 while PopolaComboBox, PulisciCampi and
                            ' NuovoArticolo run, and is set to 1 only after them, just before the
                            ' form is shown.
                            .AttivaFiltroInCmb = 0
                            .PopolaComboBox()
                            .PulisciCampi()
                            .NuovoArticolo()
                            .AttivaFiltroInCmb = 1
                            .intTipoDocAttivo = intTipoDocumento
                            .txtCodMultiplo.Text = strDescrArt
                            .bitInserimentoDaDoc = True
                            .ShowDialog()

                        End With
                    End If

                End If

            End If

        ElseIf nConta > 1 Then
            ' With several exact matches the list opens in equals mode, so the user picks one of
            ' the articles sharing the code.
            Dim frm As New selezionaArt
            With frm
                .Owner = Me
                .opzUgualeACodArt.Checked = True
                .txtCodMultiplo.Text = txtCodMultiplo.Text
                .DocAttivo(intTipoDocumento, opzInsPrzIvato.Checked, nListino, Nothing, Nothing)
                .Text = My.Application.Info.Title & " - Elenco Articoli"
                .saltaUltimoFocus = True
                .txtCodMultiplo.Focus()

                .ShowDialog()
            End With

        Else
            Dim strCodMult As String
            strCodMult = Trim(txtCodMultiplo.Text)

            ' Exactly one match. A missing or NULL ID becomes 0, and the description and quick
            ' insertion both use that ID.
            Dim objIDArticolo As Object = EseguiScalareConParametro("SELECT IDArticolo FROM ARTICOLI" _
            & " WHERE CodiceMultiplo = @CodMultiplo", "@CodMultiplo", Trim(txtCodMultiplo.Text))
            If objIDArticolo Is Nothing OrElse IsDBNull(objIDArticolo) Then
                intIDArticolo = 0
            Else
                intIDArticolo = Convert.ToInt32(objIDArticolo)
            End If

            txtDescrArticolo.Text = Trim(cl.sqlScalar_str("SELECT Descrizione FROM ARTICOLI" _
            & " WHERE IDArticolo = '" & intIDArticolo & "'"))

            txtInserimentorapido(intIDArticolo)
            txtQta.Focus()
            txtQta.Focus()
            txtFocusSu.Text = "txtCodArticolo"

        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub ToolStripIncludiDoc_Click(sender As Object, e As EventArgs) Handles ToolStripIncludiDoc.Click
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        Help.ShowHelp(Me, _PathGuida(), HelpNavigator.Topic, "")
    End Sub

    ''' <summary>
    ''' Saves txtIdSpesa as the default extra charge under a key made from "lblSpesapredefinita" and
    ''' the document type number, so type 2 uses "lblSpesapredefinita2". An empty ID is saved too,
    ''' and is reported as cancelled.
    ''' </summary>
    Private Sub lblSpesapredefinita_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblSpesapredefinita.LinkClicked
        Dim strTipoDoc As String
        strTipoDoc = intTipoDocumento

        _Agg_StatoCampoTesto("lblSpesapredefinita" & strTipoDoc, Me.Name, txtIdSpesa.Text)

        If Len2(txtIdSpesa.Text) Then
            MessageBoxAutoClose.Show("Spesa predefinita salvata correttamente.", "attenzione")
        Else
            MessageBoxAutoClose.Show("Spesa predefinita annullata.", "attenzione")
        End If

    End Sub


    Private Sub lmk_AnnullaSpesaAggintiva_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lmk_AnnullaSpesaAggintiva.LinkClicked
        ' Clears the extra charge: the rate is shown with 2 decimals and the amount and tax with
        ' the document's total decimals. Totals are recomputed before instalments because the
        ' instalments follow the totals.
        txtIdSpesa.Text = Nothing
        txtSpesa.Text = Nothing
        txtAliqIvaSpesa.Text = FormatNumber(0, 2)
        txtImportoSpese.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        txtImpostaSpesa.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        CalcoloTotali()
        InserisciRateInCollection(False, False)
    End Sub

    Private Sub btnSpese_Click(sender As Object, e As EventArgs) Handles btnSpese.Click

        ' intElementoSel is reset to 0 and the current charge fields are captured before the
        ' chooser opens. If it still reads 0 afterwards, no charge was chosen and the captured
        ' values are written back.
        intElementoSel = 0
        Dim n As Integer
        Dim strSpesaAgg As String
        Dim dImportoSpese As Decimal
        Dim dAliqIvaSpesa As Decimal
        Dim dImpostaSpese As Decimal

        strSpesaAgg = Trim(txtSpesa.Text)
        ' These implicit conversions from text need the three boxes to hold numbers.
        dImportoSpese = txtImportoSpese.Text
        dAliqIvaSpesa = txtAliqIvaSpesa.Text
        dImpostaSpese = txtImpostaSpesa.Text

        AperturaForm.VisSpese(Me, intTipoDocumento, "Ricavo")
        If intElementoSel = 0 Or intElementoSel = 0 Then
            txtSpesa.Text = strSpesaAgg
            txtImportoSpese.Text = FormatNumber(dImportoSpese, SQL_intNumDecTotDoc)
            txtAliqIvaSpesa.Text = FormatNumber(dAliqIvaSpesa, 2)
            txtImpostaSpesa.Text = FormatNumber(dImpostaSpese, SQL_intNumDecTotDoc)
        Else
            txtIdSpesa.Text = intElementoSel
            n = intElementoSel

            ' A chosen charge stores its ID and is filled in through CalcInserisciSpesa, then
            ' totals and instalments are recomputed in that order.
            CalcInserisciSpesa(n)
            CalcoloTotali()
            InserisciRateInCollection(False, False)
        End If
    End Sub
    ''' <summary>
    ''' Like the stamp-duty filter, but it also allows the minus sign. A period still becomes a
    ''' comma.
    ''' </summary>
    Private Sub txtImportoSpese_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImportoSpese.KeyPress
        Dim inputchar As Short

        inputchar = Asc(e.KeyChar)
        If inputchar < 48 And inputchar <> 24 And inputchar <> 8 And e.KeyChar <> "." And e.KeyChar <> "," And e.KeyChar <> "-" Then
            '24 = CTRL+X
            '8 = BACKSPACE
            inputchar = 0
        ElseIf inputchar > 57 Then
            inputchar = 0
        End If

        If e.KeyChar = "." Then inputchar = 44

        ' A comma is refused as the first character and when the text already holds a comma at any
        ' position after the first.
        If txtImportoSpese.TextLength = 0 And inputchar = 44 Then
            inputchar = 0
        End If
        If inputchar = 44 And txtImportoSpese.Text.IndexOf(",") > 0 Then
            inputchar = 0
        End If
        e.KeyChar = Chr(inputchar)
    End Sub

    ''' <summary>
    ''' Runs only while bitAvviaFiltro is set. Tax equals amount times rate divided by 100, so 50 at
    ''' 22 gives 11, and empty boxes count as 0. The boxes are then reformatted, and totals and
    ''' instalments are recomputed.
    ''' </summary>
    Private Sub txtImportoSpese_Validated(sender As Object, e As EventArgs) Handles txtImportoSpese.Validated
        If bitAvviaFiltro Then

            Dim dAliquotaIva, dImportoSpese, dImpostaRitenuta As Decimal

            If Len2(txtImportoSpese.Text) = 0 Then
                dImportoSpese = 0
            Else
                dImportoSpese = Convert.ToDecimal(txtImportoSpese.Text)
            End If

            If Len2(txtAliqIvaSpesa.Text) = 0 Then
                dAliquotaIva = 0
            Else
                dAliquotaIva = Convert.ToDecimal(txtAliqIvaSpesa.Text)
            End If

            dImpostaRitenuta = Convert.ToDecimal((dImportoSpese * dAliquotaIva) / 100)

            txtImportoSpese.Text = FormatNumber(dImportoSpese, SQL_intNumDecTotDoc)
            txtAliqIvaSpesa.Text = FormatNumber(dAliquotaIva, 2)
            txtImpostaSpesa.Text = FormatNumber(dImpostaRitenuta, SQL_intNumDecTotDoc)
            CalcoloTotali()
            InserisciRateInCollection(False, False)
        End If
    End Sub

End Class
