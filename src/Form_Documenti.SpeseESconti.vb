Imports System.IO
Imports System.Data
Imports System.Data.SqlClient
Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports System.Text
Imports ClosedXML.Excel
Imports System.Management
Imports System.Web.Services
Imports System.EventArgs
Imports System.Xml
Imports Saraff.Twain
Imports System.Drawing.Printing

Partial Public Class Form_Documenti
    Inherits System.Windows.Forms.Form

    Private Sub txtAliqIvaSpesa_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAliqIvaSpesa.KeyPress
        ' Keystroke filter for the extra charge's VAT rate: digits, Backspace, code 24, comma,
        ' point and minus pass, and every other key is replaced by character 0; minus passes only
        ' in this field, not in the discount boxes.
        Dim chars As Short = CShort(Asc(e.KeyChar))
        If chars < Asc("0") And chars <> 24 And chars <> CShort(Keys.Back) _
                And e.KeyChar <> "." And e.KeyChar <> "," And e.KeyChar <> "-" Then

            chars = 0
        ElseIf chars > Asc("9") Then

            chars = 0
        End If
        ' A point is turned into code 44, the comma, so both keys type the same separator: typing
        ' "22." yields "22,".
        If e.KeyChar = "." Then
            chars = 44
        End If
        ' A separator typed as the first character is blocked, so typed text never starts with a
        ' comma.
        If txtAliqIvaSpesa.TextLength = 0 And chars = 44 Then
            chars = 0
        End If
        ' Blocks a second comma; since the check above keeps a typed comma out of position 0,
        ' IndexOf greater than zero finds one typed earlier.
        If chars = 44 And txtAliqIvaSpesa.Text.IndexOf(",") > 0 Then
            chars = 0
        End If
        e.KeyChar = Chr(chars)
    End Sub

    Private Sub txtAliqIvaSpesa_Validated(sender As Object, e As EventArgs) Handles txtAliqIvaSpesa.Validated
        If bitAvviaFiltro Then
            Dim ImpSp As Decimal
            Dim AliquotaSp As Decimal
            Dim Importo As Decimal

            ' Empty boxes count as zero; other text goes through Convert.ToDecimal with the
            ' current culture, so unparsable text raises a FormatException out of this handler.
            If Len2(txtImportoSpese.Text) = 0 Then
                Importo = 0
            Else
                Importo = Convert.ToDecimal(txtImportoSpese.Text)
            End If

            If Len2(txtAliqIvaSpesa.Text) = 0 Then
                AliquotaSp = 0
            Else
                AliquotaSp = Convert.ToDecimal(txtAliqIvaSpesa.Text)
            End If

            ' Tax is amount times rate over 100, unrounded: amount 150 at rate 22 gives 33;
            ' rounding happens only in the FormatNumber calls below.
            ImpSp = Convert.ToDecimal((Importo * AliquotaSp) / 100)

            ' Amount and tax use the document-total decimals from SQL_intNumDecTotDoc, while the
            ' rate is shown here with a fixed 2.
            txtImportoSpese.Text = FormatNumber(Importo, SQL_intNumDecTotDoc())
            txtAliqIvaSpesa.Text = FormatNumber(AliquotaSp, 2)
            txtImpostaSpesa.Text = FormatNumber(ImpSp, SQL_intNumDecTotDoc())

            ' Totals are recalculated first and installments rebuilt afterwards, the same order
            ' used when the total discount is validated.
            CalcoloTotali()
            InserisciRateInCollection(False, False)
        End If
    End Sub

    ''' <summary>
    ''' Same keystroke filter as the VAT-rate box except that minus is rejected, so a negative
    ''' discount cannot be typed.
    ''' </summary>
    Private Sub txtScontoTot_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtScontoTot.KeyPress
        Dim chars As Short = CShort(Asc(e.KeyChar))
        If chars < Asc("0") And chars <> 24 And chars <> CShort(Keys.Back) _
                And e.KeyChar <> "." And e.KeyChar <> "," Then

            chars = 0
        ElseIf chars > Asc("9") Then

            chars = 0
        End If
        If e.KeyChar = "." Then
            chars = 44
        End If
        If txtScontoTot.TextLength = 0 And chars = 44 Then
            chars = 0
        End If
        If chars = 44 And txtScontoTot.Text.IndexOf(",") > 0 Then
            chars = 0
        End If
        e.KeyChar = Chr(chars)
    End Sub

    ''' <summary>
    ''' Every validation recomputes totals and installments, even when the discount value did not
    ''' change.
    ''' </summary>
    Private Sub txtScontoTot_Validated(sender As Object, e As EventArgs) Handles txtScontoTot.Validated
        CalcoloTotali()
        InserisciRateInCollection(False, False)
    End Sub

    Private Sub txtScontoTot_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtScontoTot.GotFocus
        YellowColor(txtScontoTot)
    End Sub

    Private Sub txtScontoTot_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtScontoTot.LostFocus
        WhiteColor(txtScontoTot)
        Dim ValSC As Decimal
        If Len2(txtScontoTot.Text) = 0 Then
            ValSC = 0
        Else
            ' The text is converted straight to Decimal, so every typed significant digit
            ' survives before formatting.
            ValSC = Convert.ToDecimal(txtScontoTot.Text)
        End If
        txtScontoTot.Text = FormatNumber(ValSC, SQL_intNumDecTotDoc())
    End Sub

    Private Sub txtImportoSpese_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtImportoSpese.GotFocus
        YellowColor(txtImportoSpese)
    End Sub

    Private Sub txtImportoSpese_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtImportoSpese.LostFocus
        WhiteColor(txtImportoSpese)
        Dim ValSp As Decimal
        If Len2(txtImportoSpese.Text) = 0 Then
            ValSp = 0
        Else
            ' Relies on implicit String to Decimal conversion, so non-numeric text throws here
            ' instead of being replaced by zero.
            ValSp = txtImportoSpese.Text
        End If

        txtImportoSpese.Text = FormatNumber(ValSp, SQL_intNumDecTotDoc())
    End Sub

    Private Sub txtAliqIvaSpesa_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtAliqIvaSpesa.GotFocus
        YellowColor(txtAliqIvaSpesa)
    End Sub

    Private Sub txtAliqIvaSpesa_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtAliqIvaSpesa.LostFocus
        Dim ValSp As Decimal
        If Len2(txtAliqIvaSpesa.Text) = 0 Then
            ValSp = 0
        Else
            ValSp = txtAliqIvaSpesa.Text
        End If
        ' Rewrites the rate with the document-total decimals rather than the fixed 2 used in
        ' txtAliqIvaSpesa_Validated, so the decimals shown depend on which handler rewrote the
        ' text last.
        txtAliqIvaSpesa.Text = FormatNumber(ValSp, SQL_intNumDecTotDoc())
        WhiteColor(txtAliqIvaSpesa)
    End Sub

    ''' <summary>
    ''' Same filter as txtScontoTot: digits, comma or point (stored as comma), Backspace and code 24
    ''' pass, and minus is rejected.
    ''' </summary>
    Private Sub txtInsScInRighe_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtInsScInRighe.KeyPress
        Dim chars As Short = CShort(Asc(e.KeyChar))
        If chars < Asc("0") And chars <> 24 And chars <> CShort(Keys.Back) _
                And e.KeyChar <> "." And e.KeyChar <> "," Then

            chars = 0
        ElseIf chars > Asc("9") Then

            chars = 0
        End If
        If e.KeyChar = "." Then
            chars = 44
        End If
        If txtInsScInRighe.TextLength = 0 And chars = 44 Then
            chars = 0
        End If
        If chars = 44 And txtInsScInRighe.Text.IndexOf(",") > 0 Then
            chars = 0
        End If
        e.KeyChar = Chr(chars)
    End Sub

    ''' <summary>
    ''' Hands the percentage and discount kind chosen above the grid, with the row count, to the
    ''' modal AggScontiInRighe dialog; this handler itself changes no row.
    ''' </summary>
    Private Sub btnSelSconto_Click(sender As Object, e As EventArgs) Handles btnSelSconto.Click
        Dim percSelSconto As Decimal

        ' An empty percentage is sent as 0 rather than blocked.
        If Len2(txtInsScInRighe.Text) = 0 Then
            percSelSconto = 0
        Else
            percSelSconto = Convert.ToDecimal(txtInsScInRighe.Text)
        End If
        Dim tipoSconto As String = Trim(cmbSelSconto.Text)
        ' RowCount includes the grid's new-row placeholder when the grid allows users to add rows.
        Dim totRighe = dgDettagli.RowCount

        Dim dlgSconti As New AggScontiInRighe
        ' Setting Owner keeps the dialog above this form and lets it reach the form through its
        ' Owner property.
        dlgSconti.Owner = Me
        dlgSconti.valSconto = percSelSconto
        dlgSconti.strSconto = tipoSconto
        dlgSconti.intTotRIghe = totRighe
        dlgSconti.ShowDialog()
    End Sub

    ''' <summary>
    ''' Loads one extra charge by ID and fills description, rate, amount and tax; unlike
    ''' txtAliqIvaSpesa_Validated it does not recalculate totals or installments.
    ''' </summary>
    Private Sub CalcInserisciSpesa(ByVal intIDSpeseDoc As Integer)
        Dim SQLSpeseDoc As String = "SELECT Descrizione, AliquotaIVA, Prezzo FROM SpeseDocumento " & _
            "WHERE IDSpesaDoc = @IDSpesaDoc ORDER BY Descrizione"
        Dim cmdCodIVA As SqlCommand = cl._command_for_SqlDataReader(SQLSpeseDoc)
        cmdCodIVA.Parameters.AddWithValue("@IDSpesaDoc", intIDSpeseDoc)
        ' CloseConnection ties the connection to this reader, so the connection closes when the
        ' reader is closed after the loop.
        Dim myReaderCodIva As SqlDataReader = cmdCodIVA.ExecuteReader(CommandBehavior.CloseConnection)
        Dim impostaSpesa As Decimal
        Dim ivaSpesa As Decimal
        Dim prezzoSpesa As Decimal
        ' When several rows match, the last one read (last by Descrizione) wins; when none match,
        ' txtSpesa keeps its text and rate, amount and tax are shown as 0.
        While myReaderCodIva.Read()
            txtSpesa.Text = Trim(myReaderCodIva("Descrizione"))
            ' A NULL rate or price counts as 0, which gives zero tax.
            If myReaderCodIva("AliquotaIVA") Is DBNull.Value Then
                ivaSpesa = 0
            Else
                ivaSpesa = myReaderCodIva("AliquotaIVA")
            End If
            If myReaderCodIva("Prezzo") Is DBNull.Value Then
                prezzoSpesa = 0
            Else
                prezzoSpesa = myReaderCodIva("Prezzo")
            End If
        End While
        myReaderCodIva.Close()

        ' Tax = price × rate / 100: price 50 at rate 22 gives 11, shown with the document-total
        ' decimals.
        impostaSpesa = Convert.ToDecimal((prezzoSpesa * ivaSpesa) / 100)
        txtAliqIvaSpesa.Text = String.Format("{0:N2}", ivaSpesa)
        txtImportoSpese.Text = FormatNumber(prezzoSpesa, SQL_intNumDecTotDoc())
        txtImpostaSpesa.Text = FormatNumber(impostaSpesa, SQL_intNumDecTotDoc())
    End Sub

    Private Sub btnLibero1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLibero1.Click
        Try
            ' Cleared before the modal dialog and read after it closes; a value still 0 means
            ' nothing was picked, so a value left from an earlier pick is never taken for this
            ' one.
            intElementoSel = 0
            ' The current text is saved so it can be put back when nothing is picked.
            Dim stringaLibera1 As String = Trim(txtLibero1.Text)
            dlgVociLibere(1)
            If intElementoSel = vbNullString Or intElementoSel = 0 Then
                ' An empty saved value is written back as vbNullString, which the TextBox shows as
                ' empty.
                If Len2(stringaLibera1) = 0 Then
                    txtLibero1.Text = vbNullString
                Else
                    txtLibero1.Text = stringaLibera1
                End If
            Else
                ' The picked id is concatenated into the query as a quoted literal, and the
                ' matching TabVociLibere Descrizione, trimmed, replaces the field text.
                Dim sqlStrDescAnagrFissa As String = "SELECT Descrizione FROM TabVociLibere WHERE id = '" & intElementoSel & "'"
                Dim ElencoVoceLibera1 As String = cl.sqlScalar_str(sqlStrDescAnagrFissa)
                txtLibero1.Text = Trim(ElencoVoceLibera1)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as btnLibero1_Click for the second free field, passing 2 to the picker.
    ''' </summary>
    Private Sub btnLibero2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLibero2.Click
        Try
            intElementoSel = 0
            Dim stringaLibera2 As String = Trim(txtLibero2.Text)
            dlgVociLibere(2)
            If intElementoSel = vbNullString Or intElementoSel = 0 Then
                If Len2(stringaLibera2) = 0 Then
                    txtLibero2.Text = vbNullString
                Else
                    txtLibero2.Text = stringaLibera2
                End If
            Else
                Dim sqlStrDescAnagrFissa As String = "SELECT Descrizione FROM TabVociLibere WHERE id = '" & intElementoSel & "'"
                Dim ElencoVoceLibera2 As String = cl.sqlScalar_str(sqlStrDescAnagrFissa)
                txtLibero2.Text = Trim(ElencoVoceLibera2)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as btnLibero1_Click for the third free field, passing 3 to the picker.
    ''' </summary>
    Private Sub btnLibero3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLibero3.Click
        Try
            intElementoSel = 0
            Dim stringaLibera3 As String = Trim(txtLibero3.Text)
            dlgVociLibere(3)
            If intElementoSel = vbNullString Or intElementoSel = 0 Then
                If Len2(stringaLibera3) = 0 Then
                    txtLibero3.Text = vbNullString
                Else
                    txtLibero3.Text = stringaLibera3
                End If
            Else
                Dim sqlStrDescAnagrFissa As String = "SELECT Descrizione FROM TabVociLibere WHERE id = '" & intElementoSel & "'"
                Dim ElencoVoceLibera3 As String = cl.sqlScalar_str(sqlStrDescAnagrFissa)
                txtLibero3.Text = Trim(ElencoVoceLibera3)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Opens the free-item picker modally with the field number 1, 2 or 3 as _TipoVoce; the call
    ''' returns only after the dialog closes, so callers can read intElementoSel right after it.
    ''' </summary>
    Private Sub dlgVociLibere(ByVal tipoVoce As Integer)
        Dim dlgAnagrVociLibere As New DlgVociLibere
        dlgAnagrVociLibere.Owner = Me
        dlgAnagrVociLibere._TipoVoce = tipoVoce
        dlgAnagrVociLibere.ShowDialog()
    End Sub

    Private Sub txtLibero1_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtLibero1.GotFocus
        YellowColor(txtLibero1)
    End Sub

    Private Sub txtLibero1_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtLibero1.LostFocus
        WhiteColor(txtLibero1)
    End Sub

    Private Sub txtLibero2_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtLibero2.GotFocus
        YellowColor(txtLibero2)
    End Sub

    Private Sub txtLibero2_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtLibero2.LostFocus
        WhiteColor(txtLibero2)
    End Sub

    Private Sub txtLibero3_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtLibero3.GotFocus
        YellowColor(txtLibero3)
    End Sub

    Private Sub txtLibero3_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtLibero3.LostFocus
        WhiteColor(txtLibero3)
    End Sub

    ''' <summary>
    ''' Clears the field directly, without opening the picker or touching intElementoSel.
    ''' </summary>
    Private Sub del_Libero1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles del_Libero1.LinkClicked
        txtLibero1.Clear()
    End Sub

    Private Sub del_Libero2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles del_Libero2.LinkClicked
        txtLibero2.Clear()
    End Sub

    Private Sub del_Libero3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles del_Libero3.LinkClicked
        txtLibero3.Clear()
    End Sub

    ''' <summary>
    ''' Before showing the dialog, its own clFatt is filled only with codings whose TipoCodifica is
    ''' 'TD', so only those are offered.
    ''' </summary>
    Private Sub btnTipoDocFattPa_Click(sender As Object, e As EventArgs) Handles btnTipoDocFattPa.Click
        Try
            intElementoSel = 0
            Dim strCodificaTipoDoc_FattPA As String = Trim(txtCodificaTipoDoc_FattPA.Text)
            Dim strDescrizioneDoc_FattPA As String = Trim(txtDescrizioneDoc_FattPA.Text)

            Dim dlgSelFiscali As New DlgRegimiFiscali
            dlgSelFiscali.Owner = Me
            dlgSelFiscali.clFatt.DSTabCodificaFattPA("WHERE TipoCodifica = 'TD'")
            dlgSelFiscali.ShowDialog()
            ' With no pick, code and description are both restored from the trimmed values saved
            ' before the dialog.
            If intElementoSel = vbNullString Or intElementoSel = 0 Then
                txtCodificaTipoDoc_FattPA.Text = strCodificaTipoDoc_FattPA
                txtDescrizioneDoc_FattPA.Text = strDescrizioneDoc_FattPA
            Else
                ' A pick is resolved by TipoDocFattElettronica, which reads intElementoSel again
                ' for its query.
                TipoDocFattElettronica(intElementoSel)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Loads the codings matching intElementoSel through the form's clFatt and copies Codifica and
    ''' Descrizione into the two boxes; with several rows the last wins, and with none both boxes
    ''' keep their text.
    ''' </summary>
    Private Sub TipoDocFattElettronica(ByVal IDCodifica As Integer)
        clFatt.DSTabCodificaFattPA("WHERE IDCodifica='" & intElementoSel & "'")
        Dim ds As New DataSet
        ds = clFatt.DS_TabCodificaFattPA
        For i = 0 To ds.Tables(0).Rows.Count - 1
            txtCodificaTipoDoc_FattPA.Text = ds.Tables(0).Rows(i)("Codifica")
            txtDescrizioneDoc_FattPA.Text = ds.Tables(0).Rows(i)("Descrizione")
        Next
    End Sub

    ''' <summary>
    ''' Called from outside the form to write intIDDicIntento, NumProtocollo and DataRicevuta into
    ''' row numRiga; the row must exist, because the grid indexer throws for an index out of range,
    ''' and no total is recalculated.
    ''' </summary>
    Public Sub ModificaDichiarazioneInDg(ByVal intIDDicIntento As Integer, ByVal NumProtocollo As String _
                                         , ByVal DataRicevuta As String, ByVal numRiga As Integer)

        dgDettagli("colIDDicIntento", numRiga).Value = intIDDicIntento
        dgDettagli("colNumProtocollo", numRiga).Value = NumProtocollo
        dgDettagli("colDataRicevuta", numRiga).Value = DataRicevuta

    End Sub

    ''' <summary>
    ''' Adds an entry to Colonne.xml for every dgDettagli column under the current document type
    ''' that has none yet, then opens ColonneDg with the name list built here.
    ''' </summary>
    Private Sub btnColonne_Click(sender As Object, e As EventArgs) Handles btnColonne.Click, MnuImpostaColonne.Click

        Dim strNomeDatagrid As String = "dgDettagli"

        Dim DGArray() As String

        ' Other types get 21 names (0–20); type 1 gets the same names except colDDTConsegnato, 20
        ' in all.
        If intTipoDocumento <> 1 Then
            ReDim DGArray(20)

            DGArray(0) = "IDRiga"
            DGArray(1) = "Col_nPos"
            DGArray(2) = "IDDocumento"
            DGArray(3) = "NumDoc"
            DGArray(4) = "colIDDicIntento"
            DGArray(5) = "Listino"
            DGArray(6) = "PrzUnit4dec"
            DGArray(7) = "IDarticolo"
            DGArray(8) = "IDCodIva"
            DGArray(9) = "Anno"
            DGArray(10) = "IDCategorie"
            DGArray(11) = "IDTipoConto"
            DGArray(12) = "IDCentroDiCosto"
            DGArray(13) = "IDTaglia"
            DGArray(14) = "IDColore"
            DGArray(15) = "IDDocIncluso"
            DGArray(16) = "IDTipoDocIncluso"
            DGArray(17) = "IDTipologiaArt"
            DGArray(18) = "IdFornRiferimento"
            DGArray(19) = "colIDMagazzino"
            DGArray(20) = "colDDTConsegnato"
        Else
            ReDim DGArray(19)

            DGArray(0) = "IDRiga"
            DGArray(1) = "Col_nPos"
            DGArray(2) = "IDDocumento"
            DGArray(3) = "NumDoc"
            DGArray(4) = "colIDDicIntento"
            DGArray(5) = "Listino"
            DGArray(6) = "PrzUnit4dec"
            DGArray(7) = "IDarticolo"
            DGArray(8) = "IDCodIva"
            DGArray(9) = "Anno"
            DGArray(10) = "IDCategorie"
            DGArray(11) = "IDTipoConto"
            DGArray(12) = "IDCentroDiCosto"
            DGArray(13) = "IDTaglia"
            DGArray(14) = "IDColore"
            DGArray(15) = "IDDocIncluso"
            DGArray(16) = "IDTipoDocIncluso"
            DGArray(17) = "IDTipologiaArt"
            DGArray(18) = "IdFornRiferimento"
            DGArray(19) = "colIDMagazzino"
        End If

        ' colTarga is added only when _VisStatoCheckBox reports chkAvvisaSeTargaNonInserita as
        ' unchecked.
        If _VisStatoCheckBox("chkAvvisaSeTargaNonInserita", "") = False Then
            ' ReDim Preserve to Length adds exactly one slot: 21 names (indexes 0–20) become 22,
            ' so colTarga lands at index 21, or at 20 for type 1.
            ReDim Preserve DGArray(DGArray.Length)
            DGArray(DGArray.Length - 1) = "colTarga"
        End If

        VerificaEsistDirectoryConfigurazione()

        ' A missing file is first created holding only an empty ColonneDg root, so the Load calls
        ' below always find a document.
        If Not System.IO.File.Exists(pathCartellaConfig() & "\Colonne.xml") Then

            Dim XmlWrite As New XmlTextWriter(pathCartellaConfig() & "\Colonne.xml", System.Text.Encoding.UTF8)

            XmlWrite.WriteStartDocument(True)
            XmlWrite.Formatting = System.Xml.Formatting.Indented
            XmlWrite.Indentation = 2
            XmlWrite.WriteStartElement("ColonneDg")
            XmlWrite.WriteEndElement()
            XmlWrite.WriteEndDocument()
            XmlWrite.Close()
        End If

        For i = 0 To dgDettagli.ColumnCount - 1
            Dim dgColName As String = dgDettagli.Columns(i).Name
            Dim dgColIndex As Integer = dgDettagli.Columns(i).DisplayIndex
            Dim dgColHeaderText As String = dgDettagli.Columns(i).HeaderText
            Dim dgColWidth As Integer = dgDettagli.Columns(i).Width
            Dim dgColVisible As Boolean = dgDettagli.Columns(i).Visible

            ' The file is reloaded for every column, so entries saved in earlier iterations are
            ' seen by the existence check.
            Dim dom As New XmlDocument
            dom.Load(pathCartellaConfig() & "\Colonne.xml")

            ' Existence check by type and column: type 3 with column Descrizione gives
            ' /ColonneDg/dgDettagli[@IDTipoDoc='3' and @Col='Descrizione']; entries already
            ' present are never overwritten, so saved layouts keep their values.
            If dom.SelectNodes("/ColonneDg/" & strNomeDatagrid & "[@IDTipoDoc='" & intTipoDocumento & "' and @Col='" & dgColName & "']").Count = 0 Then

                Dim dom1 As New XmlDocument()
                dom1.Load(pathCartellaConfig() & "\Colonne.xml")

                'Creo il nuovo elemento di tipo XmlNodeType.Element
                Dim nE As XmlNode = dom1.CreateNode(XmlNodeType.Element, strNomeDatagrid, vbNullString)
                Dim IDTD As XmlAttribute = dom1.CreateAttribute("IDTipoDoc")
                IDTD.Value = intTipoDocumento
                nE.Attributes.Append(IDTD)

                Dim Col As XmlAttribute = dom1.CreateAttribute("Col")
                Col.Value = dgColName
                nE.Attributes.Append(Col)

                dom1.DocumentElement.AppendChild(nE)

                ' Name, DisplayIndex, header, width and visibility are stored as text, so an
                ' Integer becomes e.g. "120" and a Boolean "True" or "False".
                Dim nEName As XmlNode = dom1.CreateElement("Name")
                nEName.InnerText = dgColName

                Dim nEIndex As XmlNode = dom1.CreateElement("Index")
                nEIndex.InnerText = dgColIndex

                Dim nEHeaderTextt As XmlNode = dom1.CreateElement("HeaderText")
                nEHeaderTextt.InnerText = dgColHeaderText

                Dim nEWidth As XmlNode = dom1.CreateElement("Width")
                nEWidth.InnerText = dgColWidth

                Dim nEVisible As XmlNode = dom1.CreateElement("Visible")
                nEVisible.InnerText = dgColVisible

                nE.AppendChild(nEName)
                nE.AppendChild(nEIndex)
                nE.AppendChild(nEHeaderTextt)
                nE.AppendChild(nEWidth)
                nE.AppendChild(nEVisible)

                ' Appending a node that is already in the tree moves it, so the entry is still
                ' stored only once.
                dom1.DocumentElement.AppendChild(nE)

                ' Saving inside the loop writes each new entry before the next iteration reloads
                ' the file.
                dom1.Save(pathCartellaConfig() & "\Colonne.xml")

            End If
        Next

        ' The dialog gets the document type, the grid name and the DGArray list through PopolaDg
        ' before it is shown modally.
        If intTipoDocumento <> vbNullString Or intTipoDocumento <> 0 Then
            Dim dlgColonneDG As New ColonneDg
            dlgColonneDG.IdTipoDocumento = intTipoDocumento
            dlgColonneDG.strNomeDatagrid = strNomeDatagrid
            dlgColonneDG.PopolaDg(DGArray)
            dlgColonneDG.Owner = Me
            dlgColonneDG.ShowDialog()
        End If
    End Sub

End Class
