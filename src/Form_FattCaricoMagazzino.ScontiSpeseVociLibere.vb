Imports System.Data.SqlClient
Imports System.IO
Imports System.Xml

Partial Public Class Form_FattCaricoMagazzino
    Inherits System.Windows.Forms.Form

    Friend WithEvents IDTipoDoc As DataGridViewTextBoxColumn
    Friend WithEvents txtInsScInRighe As TextBox
    Friend WithEvents cmbSelSconto As ComboBox
    Friend WithEvents txtScontoTot As TextBox


#Region "Scadenze"

#End Region

#Region "Sconto Totale"
    ''' <summary>
    ''' Reads the expense amount and VAT rate, treating an empty box as 0, and computes the tax as
    ''' amount × rate / 100. For example, 100 at 22 gives 22. It then rewrites all three boxes in
    ''' display format and recomputes totals before the instalments.
    ''' </summary>
    Private Sub txtAliqIvaSpesa_Validated(sender As Object, e As EventArgs) Handles txtAliqIvaSpesa.Validated
        If bitAvviaFiltro = True Then
            Dim bImp, bAliq As Decimal
            Dim decImposta As Decimal

            If VerificaLunghezzaNulla.Len2(txtImportoSpese.Text) = 0 Then
                bImp = 0
            Else
                bImp = Convert.ToDecimal(txtImportoSpese.Text)
            End If
            If VerificaLunghezzaNulla.Len2(txtAliqIvaSpesa.Text) = 0 Then
                bAliq = 0
            Else
                bAliq = Convert.ToDecimal(txtAliqIvaSpesa.Text)
            End If

            decImposta = Convert.ToDecimal(bImp * bAliq / 100)

            ' The amount and tax use the document's configured number of total decimals, while the
            ' rate is always shown with 2 decimals.
            txtImportoSpese.Text = FormatNumber(bImp, SQL_intNumDecTotDoc())
            txtAliqIvaSpesa.Text = FormatNumber(bAliq, 2)
            txtImpostaSpesa.Text = FormatNumber(decImposta, SQL_intNumDecTotDoc())

            CalcoloTotali()
            InserisciRateInCollection()
        End If
    End Sub

    ''' <summary>
    ''' Filters keystrokes so the box accepts only digits, one decimal comma, backspace (8) and
    ''' Ctrl+X (24). A rejected key is replaced by Chr(0), which the TextBox does not insert.
    ''' </summary>
    Private Sub txtScontoTot_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtScontoTot.KeyPress
        Dim kCh As Int16 = Asc(e.KeyChar)

        ' Control and punctuation codes below 48 ('0') are dropped, except backspace, Ctrl+X and
        ' the two separator characters. Codes above 57 ('9'), such as letters, are dropped too.
        If kCh < 48 And kCh <> 24 And kCh <> 8 Then

            If e.KeyChar <> "." And e.KeyChar <> "," Then kCh = 0

        ElseIf kCh > 57 Then

            kCh = 0

        End If


        ' A typed period is turned into a comma, so both separator keys give the same decimal
        ' comma.
        If e.KeyChar = "." Then

            kCh = Asc(",")

        End If

        ' A comma is refused as the first character; typing "," into an empty box yields nothing.
        If txtScontoTot.TextLength = 0 And kCh = Asc(",") Then
            kCh = 0
        End If

        ' A second comma is refused. With "12,5" already present, IndexOf returns 2, so the new
        ' comma becomes Chr(0).
        If kCh = Asc(",") Then
            If txtScontoTot.Text.IndexOf(",") > 0 Then
                kCh = 0
            End If
        End If

        e.KeyChar = Chr(kCh)
    End Sub

    ''' <summary>
    ''' Any change to the total discount recomputes the document totals and then rebuilds the
    ''' instalments, in the same order the other handlers use.
    ''' </summary>
    Private Sub txtScontoTot_Validated(sender As Object, e As EventArgs) Handles txtScontoTot.Validated
        CalcoloTotali()
        InserisciRateInCollection()
    End Sub
    Private Sub txtScontoTot_GotFocus(sender As Object, e As EventArgs) Handles txtScontoTot.GotFocus
        YellowColor(txtScontoTot)
    End Sub
    ''' <summary>
    ''' An empty box is normalised to 0. Otherwise the text is parsed by DbDecimal and written back
    ''' with the document's total decimal count.
    ''' </summary>
    Private Sub txtScontoTot_LostFocus(sender As Object, e As EventArgs) Handles txtScontoTot.LostFocus
        WhiteColor(txtScontoTot)
        Dim bTmpSconto As Decimal
        If VerificaLunghezzaNulla.Len2(txtScontoTot.Text) = 0 Then
            bTmpSconto = 0
        Else
            bTmpSconto = Mod_SqlDataHelper.DbDecimal(Me.txtScontoTot.Text)
        End If
        txtScontoTot.Text = FormatNumber(bTmpSconto, SQL_intNumDecTotDoc())

    End Sub
#End Region


#Region "Voci Libere"

    Private Sub txtImportoSpese_GotFocus(sender As Object, e As EventArgs) Handles txtImportoSpese.GotFocus
        YellowColor(txtImportoSpese)
    End Sub
    ''' <summary>
    ''' An empty expense amount becomes 0. Otherwise the text is converted to Decimal implicitly,
    ''' using the current culture, and redisplayed with the document's total decimals.
    ''' </summary>
    Private Sub txtImportoSpese_LostFocus(sender As Object, e As EventArgs) Handles txtImportoSpese.LostFocus
        WhiteColor(txtImportoSpese)


        Dim bTmpSconto As Decimal
        If VerificaLunghezzaNulla.Len2(txtImportoSpese.Text) = 0 Then
            bTmpSconto = 0
        Else
            bTmpSconto = Me.txtImportoSpese.Text
        End If
        txtImportoSpese.Text = FormatNumber(bTmpSconto, SQL_intNumDecTotDoc())


    End Sub

#Region "Spese"

    Private Sub txtAliqIvaSpesa_GotFocus(sender As Object, e As EventArgs) Handles txtAliqIvaSpesa.GotFocus
        YellowColor(txtAliqIvaSpesa)
    End Sub
    ''' <summary>
    ''' Normalises the expense VAT rate the same way as the amount. Here the rate is formatted with
    ''' the document's total decimal count, not with the fixed 2 used in txtAliqIvaSpesa_Validated.
    ''' </summary>
    Private Sub txtAliqIvaSpesa_LostFocus(sender As Object, e As EventArgs) Handles txtAliqIvaSpesa.LostFocus

        Dim bTmpSconto As Decimal
        If VerificaLunghezzaNulla.Len2(txtAliqIvaSpesa.Text) = 0 Then
            bTmpSconto = 0
        Else
            bTmpSconto = Me.txtAliqIvaSpesa.Text
        End If
        txtAliqIvaSpesa.Text = FormatNumber(bTmpSconto, SQL_intNumDecTotDoc())

        WhiteColor(txtAliqIvaSpesa)


    End Sub

    ''' <summary>
    ''' Same keystroke filter as txtScontoTot_KeyPress: digits, a single non-leading decimal comma,
    ''' backspace and Ctrl+X.
    ''' </summary>
    Private Sub txtInsScInRighe_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtInsScInRighe.KeyPress
        Dim kCh As Int16 = Asc(e.KeyChar)

        If kCh < 48 And kCh <> 24 And kCh <> 8 Then

            If e.KeyChar <> "." And e.KeyChar <> "," Then kCh = 0

        ElseIf kCh > 57 Then

            kCh = 0

        End If


        If e.KeyChar = "." Then

            kCh = Asc(",")

        End If

        If txtInsScInRighe.TextLength = 0 And kCh = Asc(",") Then
            kCh = 0
        End If

        If kCh = Asc(",") Then
            If txtInsScInRighe.Text.IndexOf(",") > 0 Then
                kCh = 0
            End If
        End If

        e.KeyChar = Chr(kCh)
    End Sub
    ''' <summary>
    ''' Opens AggScontiInRighe modally with the discount value, the trimmed discount title from
    ''' cmbSelSconto and the current number of grid rows. An empty box sends 0.
    ''' </summary>
    Private Sub btnSelSconto_Click(sender As Object, e As EventArgs) Handles btnSelSconto.Click
        Dim intSconto As Decimal
        If VerificaLunghezzaNulla.Len2(txtInsScInRighe.Text) = 0 Then
            intSconto = 0
        Else
            ' The value is kept as Decimal, so a fraction such as 12.5 is preserved.
            intSconto = Mod_SqlDataHelper.DbDecimal(Me.txtInsScInRighe.Text)
        End If

        Dim strTitoloSconto As String
        strTitoloSconto = Trim(cmbSelSconto.Text)

        Dim intTotRIghe As Integer
        intTotRIghe = dgDettagli.RowCount

        Dim dlg As New AggScontiInRighe
        dlg.Owner = Me
        dlg.valSconto = intSconto
        dlg.strSconto = strTitoloSconto
        dlg.intTotRIghe = intTotRIghe
        dlg.ShowDialog()
    End Sub
    ''' <summary>
    ''' Loads one document expense by id and fills its description, VAT rate, amount and computed
    ''' tax. The tax is price × rate / 100, so 50 at 22 gives 11.
    ''' </summary>
    Private Sub CalcInserisciSpesa(intIDSpeseDoc As Integer)
        Dim bTmp, bAliqIva, bImposta As Decimal

        Dim reader As SqlDataReader
        reader = cl._command_for_SqlDataReader("SELECT Descrizione, AliquotaIVA, Prezzo FROM SpeseDocumento " _
                                                & "WHERE IDSpesaDoc = " & intIDSpeseDoc & " ORDER BY Descrizione").ExecuteReader(CommandBehavior.CloseConnection)
        ' If several rows matched, the loop would leave the values of the last one. If none match,
        ' txtSpesa keeps its old text, while the rate, amount and tax are shown as 0.
        While reader.Read
            txtSpesa.Text = Trim(reader("Descrizione"))
            ' NULL rate or price columns are read as 0, so a missing price yields a zero tax.
            If reader("AliquotaIVA") Is DBNull.Value Then
                bAliqIva = 0
            Else
                bAliqIva = reader("AliquotaIVA")
            End If
            If reader("Prezzo") Is DBNull.Value Then
                bTmp = 0
            Else
                bTmp = reader("Prezzo")
            End If
        End While
        reader.Close()
        bImposta = Mod_SqlDataHelper.DbDecimal(bTmp * bAliqIva / 100)

        ' The rate is shown with two decimals through N2. The amount and tax follow the document's
        ' total decimal count.
        txtAliqIvaSpesa.Text = String.Format("{0:N2}", bAliqIva)
        txtImportoSpese.Text = FormatNumber(bTmp, SQL_intNumDecTotDoc())
        txtImpostaSpesa.Text = FormatNumber(bImposta, SQL_intNumDecTotDoc())
    End Sub

#End Region

    ''' <summary>
    ''' The free-text boxes turn yellow while focused and white again on leaving. Their values are
    ''' not reformatted.
    ''' </summary>
    Private Sub txtLibero1_GotFocus(sender As Object, e As EventArgs) Handles txtLibero1.GotFocus
        YellowColor(txtLibero1)
    End Sub
    Private Sub txtLibero1_LostFocus(sender As Object, e As EventArgs) Handles txtLibero1.LostFocus
        WhiteColor(txtLibero1)
    End Sub
    Private Sub txtLibero2_GotFocus(sender As Object, e As EventArgs) Handles txtLibero2.GotFocus
        YellowColor(txtLibero2)
    End Sub
    Private Sub txtLibero2_LostFocus(sender As Object, e As EventArgs) Handles txtLibero2.LostFocus
        WhiteColor(txtLibero2)
    End Sub
    Private Sub txtLibero3_GotFocus(sender As Object, e As EventArgs) Handles txtLibero3.GotFocus
        YellowColor(txtLibero3)
    End Sub
    Private Sub txtLibero3_LostFocus(sender As Object, e As EventArgs) Handles txtLibero3.LostFocus
        WhiteColor(txtLibero3)
    End Sub
    ''' <summary>
    ''' The delete links empty their matching free-text box without asking for confirmation.
    ''' </summary>
    Private Sub del_Libero1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles del_Libero1.LinkClicked
        Me.txtLibero1.Clear()
    End Sub
    Private Sub del_Libero2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles del_Libero2.LinkClicked
        Me.txtLibero2.Clear()

    End Sub
    Private Sub del_Libero3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles del_Libero3.LinkClicked
        Me.txtLibero3.Clear()
    End Sub
    ''' <summary>
    ''' Lets the user pick the first free-text line from TabVociLibere. The current text is kept
    ''' when the dialog closes without a selection. Any exception is swallowed silently.
    ''' </summary>
    Private Sub btnLibero1_Click(sender As Object, e As EventArgs) Handles btnLibero1.Click
        Try
            ' intElementoSel is read after the dialog closes, and a nonzero value is taken as the
            ' chosen row id. Resetting it first keeps a value from an earlier pick from being
            ' reused.
            intElementoSel = 0
            Dim strDescOrig As String = Trim(txtLibero1.Text)
            dlgVociLibere(1)
            ' With no selection, the previous text is restored; an originally empty box is set to
            ' Nothing, which displays as empty.
            If intElementoSel = Nothing Or intElementoSel = 0 Then
                If VerificaLunghezzaNulla.Len2(strDescOrig) = 0 Then
                    txtLibero1.Text = Nothing
                Else
                    txtLibero1.Text = strDescOrig
                End If
            Else
                ' The chosen id is concatenated into the query, and its Descrizione is written
                ' back trimmed.
                Dim strSQLSel As String = "SELECT Descrizione FROM TabVociLibere WHERE id = " & intElementoSel
                Dim strDescScelta As String = cl.sqlScalar_str(strSQLSel)
                txtLibero1.Text = Trim(strDescScelta)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same flow as btnLibero1_Click, applied to the second free-text line with voice type 2.
    ''' </summary>
    Private Sub btnLibero2_Click(sender As Object, e As EventArgs) Handles btnLibero2.Click
        Try

            intElementoSel = 0
            Dim strDescOrig As String = Trim(txtLibero2.Text)
            dlgVociLibere(2)
            If intElementoSel = Nothing Or intElementoSel = 0 Then
                If VerificaLunghezzaNulla.Len2(strDescOrig) = 0 Then
                    txtLibero2.Text = Nothing
                Else
                    txtLibero2.Text = strDescOrig
                End If
            Else
                Dim strSQLSel As String = "SELECT Descrizione FROM TabVociLibere WHERE id = " & intElementoSel
                Dim strDescScelta As String = cl.sqlScalar_str(strSQLSel)
                txtLibero2.Text = Trim(strDescScelta)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same flow as btnLibero1_Click, applied to the third free-text line with voice type 3.
    ''' </summary>
    Private Sub btnLibero3_Click(sender As Object, e As EventArgs) Handles btnLibero3.Click
        Try
            intElementoSel = 0
            Dim strDescOrig As String = Trim(txtLibero3.Text)
            dlgVociLibere(3)
            If intElementoSel = Nothing Or intElementoSel = 0 Then
                If VerificaLunghezzaNulla.Len2(strDescOrig) = 0 Then
                    txtLibero3.Text = Nothing
                Else
                    txtLibero3.Text = strDescOrig
                End If
            Else
                Dim strSQLSel As String = "SELECT Descrizione FROM TabVociLibere WHERE id = " & intElementoSel
                Dim strDescScelta As String = cl.sqlScalar_str(strSQLSel)
                txtLibero3.Text = Trim(strDescScelta)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' ShowDialog blocks until the dialog closes, so callers can read intElementoSel right after
    ''' this returns. tipoVoce (1 to 3) tells the dialog which free-text line is being chosen.
    ''' </summary>
    Private Sub dlgVociLibere(tipoVoce As Integer)

        Dim dlg As New DlgVociLibere
        dlg.Owner = Me
        dlg._TipoVoce = tipoVoce
        dlg.ShowDialog()


    End Sub


#End Region


    ''' <summary>
    ''' Takes over the grid's own row deletion. The built-in delete is always cancelled, and the row
    ''' is removed manually only after a Yes answer, followed by recomputing totals and payments.
    ''' Exceptions are swallowed silently.
    ''' </summary>
    Private Sub dgDettagli_UserDeletingRow(sender As Object, e As DataGridViewRowCancelEventArgs) Handles dgDettagli.UserDeletingRow
        Try
            If dgDettagli.RowCount = 0 Then
                Exit Sub
            End If
            Dim intRigaCorrente As Integer
            ' Setting Cancel stops the grid's own delete, including when the checks below exit
            ' early. Only RemoveAt below actually removes a row.
            e.Cancel = True
            If dgDettagli.CurrentCell Is Nothing Then
                MessageBoxAutoClose.Show("Riga non selezionata", "Attenzione")
                Exit Sub
            End If
            intRigaCorrente = Me.dgDettagli.CurrentCell.RowIndex
            ' The delete goes ahead only when the current row is fully selected. A row that merely
            ' has the current cell in it is refused with an auto-closing warning.
            If dgDettagli.CurrentRow.Selected = False Then
                MessageBoxAutoClose.Show("Riga non selezionata", "Attenzione")
                Exit Sub
            End If

            If MessageBox.Show("Vuoi eliminare la riga selezionata?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Me.dgDettagli.Rows.RemoveAt(intRigaCorrente)
                ' Once the last detail row is gone, all instalments are cleared too, so no payment
                ' rows remain for an empty document.
                If dgDettagli.RowCount = 0 Then
                    dgRatePagamenti.Rows.Clear()
                End If
                ' With no instalments left, only totals and the payment balance are recomputed, so
                ' no instalments are rebuilt.
                If dgRatePagamenti.RowCount = 0 Then
                    'non voglio dare nessun messaggio
                    CalcoloTotali()
                    RicalcolaSaldoPagamenti()
                    Exit Sub
                End If
                CalcoloTotali()
                If Registra = True Then
                    InserisciRateInCollection()
                Else
                    RicalcolaSaldoPagamenti()
                End If


            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Stores the detail grid's column layout in Colonne.xml under the current document type, then
    ''' opens ColonneDg for editing. The file is created with an empty ColonneDg root if it does not
    ''' exist.
    ''' </summary>
    Private Sub btnColonne_Click(sender As Object, e As EventArgs) Handles MnuImpostaColonne.Click, btnColonne.Click

        Dim strNomeDatagrid As String = "dgDettagli"
        ' These column names are passed to ColonneDg.PopolaDg. They are not used when writing the
        ' XML, which covers every grid column.
        Dim strNomeArrayCol() As String = {"IDRiga", "IDFattura", "colCheckListino", "IDDocumento", "NumDoc", "colIDDicIntento", "Listino", "PrzUnit4dec", "IDarticolo", "IDCodIva", "Anno",
            "IDCategorie", "IDTipoConto", "IDCentroDiCosto", "IDTaglia", "IDColore", "IDDocIncluso", "IDTipoDocIncluso", "IDTipologiaArt", "IdFornRiferimento", "colIDMagazzino"}

        Dim input As XmlTextWriter
        VerificaEsistDirectoryConfigurazione()

        Dim strNomeFile As String = pathCartellaConfig() & "\Colonne.xml"
        If File.Exists(strNomeFile) = False Then
            input = New XmlTextWriter(pathCartellaConfig() & "\Colonne.xml", System.Text.Encoding.UTF8)
            input.WriteStartDocument(True)
            input.Formatting = Formatting.Indented
            input.Indentation = 2
            input.WriteStartElement("ColonneDg")
            input.WriteEndElement()

            input.WriteEndDocument()
            input.Close()
        End If


        ' The file is reloaded for every column, so entries saved for earlier columns in this same
        ' loop are seen by the later queries.
        For i As Integer = 0 To dgDettagli.ColumnCount - 1

            Dim strNomeColonna, strHeaderText As String
            Dim intDisplayIndex, intWidth As Integer
            Dim bitVisible As Boolean

            strNomeColonna = (dgDettagli.Columns(i).Name)
            intDisplayIndex = (dgDettagli.Columns(i).DisplayIndex)
            strHeaderText = (dgDettagli.Columns(i).HeaderText)
            intWidth = (dgDettagli.Columns(i).Width)
            bitVisible = (dgDettagli.Columns(i).Visible)

            Dim itemtype As String = strNomeDatagrid

            Dim strNodeQuery As String
            ' Each column is identified by a dgDettagli element whose IDTipoDoc and Col attributes
            ' match, for example /ColonneDg/dgDettagli[@IDTipoDoc='3' and @Col='Descrizione'].
            strNodeQuery = "/ColonneDg/" & itemtype & "[@IDTipoDoc='" & intTipoDocumento & "' and @Col='" & strNomeColonna & "']"

            Dim current As XmlDocument
            current = New XmlDocument()
            current.Load(pathCartellaConfig() & "\Colonne.xml")

            Dim nodes As XmlNodeList = current.SelectNodes(strNodeQuery)

            ' Only columns missing from the file are added. An existing entry keeps its stored
            ' index, header, width and visibility, even if the grid now differs.
            If nodes.Count = 0 Then
                Dim ds As XmlDocument
                ds = New XmlDocument()
                ds.Load(pathCartellaConfig() & "\Colonne.xml")

                Dim el As XmlNode
                el = ds.CreateNode(XmlNodeType.Element, strNomeDatagrid, Nothing)
                Dim att As XmlAttribute
                att = ds.CreateAttribute("IDTipoDoc")
                att.Value = intTipoDocumento
                el.Attributes.Append(att)
                Dim att1 As XmlAttribute
                att1 = ds.CreateAttribute("Col")
                att1.Value = strNomeColonna
                el.Attributes.Append(att1)
                ds.DocumentElement.AppendChild(el)

                ' Each entry stores the column name, display index, header text, width and
                ' visibility as child elements. The numbers and the Boolean are written as their
                ' string forms.
                Dim dc As XmlNode = ds.CreateElement("Name")
                dc.InnerText = strNomeColonna
                Dim dc2 As XmlNode = ds.CreateElement("Index")
                dc2.InnerText = intDisplayIndex
                Dim dc3 As XmlNode = ds.CreateElement("HeaderText")
                dc3.InnerText = strHeaderText
                Dim dc4 As XmlNode = ds.CreateElement("Width")
                dc4.InnerText = intWidth
                Dim dc5 As XmlNode = ds.CreateElement("Visible")
                dc5.InnerText = bitVisible

                el.AppendChild(dc)
                el.AppendChild(dc2)
                el.AppendChild(dc3)
                el.AppendChild(dc4)
                el.AppendChild(dc5)

                ds.DocumentElement.AppendChild(el)
                ds.Save(pathCartellaConfig() & "\Colonne.xml")
            End If
        Next

        ' With document type 0 the layout is still written above, but the editing dialog is not
        ' shown.
        If intTipoDocumento = 0 Then
            Exit Sub
        End If

        Dim dlgC As New ColonneDg
        With dlgC
            .IdTipoDocumento = intTipoDocumento
            .strNomeDatagrid = strNomeDatagrid
            .PopolaDg(strNomeArrayCol)
            .Owner = Me
            .ShowDialog()
        End With


    End Sub

End Class
