Imports System.IO
Imports System.Xml
Imports System.Data.SqlClient

Partial Public Class Form_DDTFornitori
    Inherits System.Windows.Forms.Form

    'SPESE
    Private Sub txtImportoSpese_Validated(sender As Object, e As EventArgs) Handles txtImportoSpese.Validated
        ' Runs only when bitAvviaFiltro is set, so values loaded into the fields while it is False
        ' are not recalculated.
        If bitAvviaFiltro = True Then

            Dim decImportoSpesa As Decimal
            Dim decAliquotaSpesa As Decimal
            Dim decImpostaSpesa As Decimal

            ' An empty field counts as 0, so a missing rate gives a tax of 0 rather than an error.
            If VerificaLunghezzaNulla.Len2(txtImportoSpese.Text) = 0 Then
                decImportoSpesa = 0
            Else
                decImportoSpesa = DbDecimal(txtImportoSpese.Text)
            End If

            If VerificaLunghezzaNulla.Len2(txtAliqIvaSpesa.Text) = 0 Then
                decAliquotaSpesa = 0
            Else
                decAliquotaSpesa = DbDecimal(txtAliqIvaSpesa.Text)
            End If

            ' Tax is amount times rate over 100: 200 at 22 gives 44.
            decImpostaSpesa = DbDecimal((decImportoSpesa * decAliquotaSpesa) / 100)

            ' All three fields are rewritten in formatted form, the rate always with 2 decimals
            ' and the amounts with SQL_intNumDecTotDoc decimals.
            txtImportoSpese.Text = FormatNumber(decImportoSpesa, SQL_intNumDecTotDoc)
            txtAliqIvaSpesa.Text = FormatNumber(decAliquotaSpesa, 2)
            txtImpostaSpesa.Text = FormatNumber(decImpostaSpesa, SQL_intNumDecTotDoc)

            ' Called last, after all three expense fields hold the new values.
            CalcoloTotali()
        End If
    End Sub

    Private Sub txtAliqIvaSpesa_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAliqIvaSpesa.KeyPress

        ' Filters keys by ASCII code: digits 48 to 57, backspace (8), Ctrl+X (24), dot, comma and
        ' minus get through, and any other key becomes code 0.
        Dim intKeyAscii As Int16 = Asc(e.KeyChar)
        ' Dot (46), comma (44) and minus (45) are all below 48, so they are dropped here unless
        ' the explicit character exceptions keep them.
        If (intKeyAscii < 48 And intKeyAscii <> 24 And intKeyAscii <> 8) And (e.KeyChar <> "." And e.KeyChar <> "," And e.KeyChar <> "-") Then
            intKeyAscii = 0
        ElseIf intKeyAscii > 57 Then
            intKeyAscii = 0
        End If

        ' A dot is turned into a comma, so typing 22.5 puts 22,5 in the field.
        If e.KeyChar = "." Then intKeyAscii = 44

        ' A comma cannot be the first character typed into an empty field.
        If txtAliqIvaSpesa.TextLength = 0 And intKeyAscii = 44 Then intKeyAscii = 0

        ' A second comma is dropped once the text already contains one after its first position,
        ' so 22,5 followed by another dot or comma stays 22,5.
        If intKeyAscii = 44 And txtAliqIvaSpesa.Text.IndexOf(",") > 0 Then intKeyAscii = 0

        ' Writes the filtered key back; code 0 is the value this code uses to drop the key.
        e.KeyChar = Chr(intKeyAscii)
    End Sub
    Private Sub txtAliqIvaSpesa_Validated(sender As Object, e As EventArgs) Handles txtAliqIvaSpesa.Validated
        ' Same calculation as txtImportoSpese_Validated, so changing either the amount or the rate
        ' recalculates the tax and the totals.
        If bitAvviaFiltro = True Then

            Dim decImportoSpesa As Decimal
            Dim decAliquotaSpesa As Decimal
            Dim decImpostaSpesa As Decimal

            If VerificaLunghezzaNulla.Len2(txtImportoSpese.Text) = 0 Then
                decImportoSpesa = 0
            Else
                decImportoSpesa = DbDecimal(txtImportoSpese.Text)
            End If

            If VerificaLunghezzaNulla.Len2(txtAliqIvaSpesa.Text) = 0 Then
                decAliquotaSpesa = 0
            Else
                decAliquotaSpesa = DbDecimal(txtAliqIvaSpesa.Text)
            End If

            decImpostaSpesa = DbDecimal((decImportoSpesa * decAliquotaSpesa) / 100)

            txtImportoSpese.Text = FormatNumber(decImportoSpesa, SQL_intNumDecTotDoc)
            txtAliqIvaSpesa.Text = FormatNumber(decAliquotaSpesa, 2)
            txtImpostaSpesa.Text = FormatNumber(decImpostaSpesa, SQL_intNumDecTotDoc)

            CalcoloTotali()
        End If
    End Sub
    ''' <summary>
    ''' Same filter as txtAliqIvaSpesa_KeyPress, except that minus is not allowed.
    ''' </summary>
    Private Sub txtScontoTot_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtScontoTot.KeyPress

        Dim intKeyAscii As Int16 = Asc(e.KeyChar)
        If (intKeyAscii < 48 And intKeyAscii <> 24 And intKeyAscii <> 8) And (e.KeyChar <> "." And e.KeyChar <> ",") Then
            intKeyAscii = 0
        ElseIf intKeyAscii > 57 Then
            intKeyAscii = 0
        End If
        If e.KeyChar = "." Then intKeyAscii = 44

        If txtScontoTot.TextLength = 0 And intKeyAscii = 44 Then intKeyAscii = 0

        If intKeyAscii = 44 And txtScontoTot.Text.IndexOf(",") > 0 Then intKeyAscii = 0

        e.KeyChar = Chr(intKeyAscii)
    End Sub
    Private Sub txtScontoTot_Validated(sender As Object, e As EventArgs) Handles txtScontoTot.Validated
        ' Unlike the expense handlers, bitAvviaFiltro does not gate this one, so totals are
        ' recalculated on every validation of the discount.
        CalcoloTotali()
    End Sub
    Private Sub txtScontoTot_GotFocus(sender As Object, e As EventArgs) Handles txtScontoTot.GotFocus
        YellowColor(txtScontoTot)
    End Sub
    Private Sub txtScontoTot_LostFocus(sender As Object, e As EventArgs) Handles txtScontoTot.LostFocus
        WhiteColor(txtScontoTot)
        Dim decScontoTot As Decimal
        If VerificaLunghezzaNulla.Len2(txtScontoTot.Text) = 0 Then
            decScontoTot = 0
        Else
            decScontoTot = DbDecimal(txtScontoTot.Text)
        End If

        ' Shows the discount with SQL_intNumDecTotDoc decimals; an empty field becomes a formatted
        ' 0.
        txtScontoTot.Text = FormatNumber(decScontoTot, SQL_intNumDecTotDoc)
    End Sub
    Private Sub txtImportoSpese_GotFocus(sender As Object, e As EventArgs) Handles txtImportoSpese.GotFocus
        YellowColor(txtImportoSpese)
    End Sub
    Private Sub txtImportoSpese_LostFocus(sender As Object, e As EventArgs) Handles txtImportoSpese.LostFocus
        WhiteColor(txtImportoSpese)
        Dim decImporto As Decimal
        If VerificaLunghezzaNulla.Len2(txtImportoSpese.Text) = 0 Then
            decImporto = 0
        Else
            decImporto = DbDecimal(txtImportoSpese.Text)
        End If

        ' Shows the amount with SQL_intNumDecTotDoc decimals; an empty field becomes a formatted
        ' 0.
        txtImportoSpese.Text = FormatNumber(decImporto, SQL_intNumDecTotDoc)
    End Sub
    Private Sub txtAliqIvaSpesa_GotFocus(sender As Object, e As EventArgs) Handles txtAliqIvaSpesa.GotFocus
        YellowColor(txtAliqIvaSpesa)
    End Sub
    Private Sub txtAliqIvaSpesa_LostFocus(sender As Object, e As EventArgs) Handles txtAliqIvaSpesa.LostFocus
        Dim decIva As Decimal
        If VerificaLunghezzaNulla.Len2(txtAliqIvaSpesa.Text) = 0 Then
            decIva = 0
        Else
            If Not Decimal.TryParse(txtAliqIvaSpesa.Text, decIva) Then decIva = 0
        End If

        ' On leaving the field, the rate is shown with SQL_intNumDecTotDoc decimals, whereas the
        ' Validated handlers show it with 2.
        txtAliqIvaSpesa.Text = FormatNumber(decIva, SQL_intNumDecTotDoc)

        WhiteColor(txtAliqIvaSpesa)
    End Sub
    'INSERIMENTO SCONTO IN RIGHE
    Private Sub txtInsScInRighe_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtInsScInRighe.KeyPress
        Dim intKeyAscii As Int16 = Asc(e.KeyChar)
        If (intKeyAscii < 48 And intKeyAscii <> 24 And intKeyAscii <> 8) And (e.KeyChar <> "." And e.KeyChar <> ",") Then
            intKeyAscii = 0
        ElseIf intKeyAscii > 57 Then
            intKeyAscii = 0
        End If
        If e.KeyChar = "." Then intKeyAscii = 44

        If txtInsScInRighe.TextLength = 0 And intKeyAscii = 44 Then intKeyAscii = 0

        If intKeyAscii = 44 And txtInsScInRighe.Text.IndexOf(",") > 0 Then intKeyAscii = 0

        e.KeyChar = Chr(intKeyAscii)
    End Sub
    Private Sub btnSelSconto_Click(sender As Object, e As EventArgs) Handles btnSelSconto.Click
        ' The discount is kept as Decimal, so a fraction such as 12,5 reaches the rows as typed.
        Dim decSc As Decimal

        If VerificaLunghezzaNulla.Len2(txtInsScInRighe.Text) = 0 Then
            decSc = 0
        Else
            decSc = DbDecimal(txtInsScInRighe.Text)
        End If
        Dim StrSconto As String

        StrSconto = Trim(cmbSelSconto.Text)
        Dim totRighe As Integer
        ' The current row count of the detail grid is passed to the dialog together with the
        ' discount value and the text of cmbSelSconto.
        totRighe = dgDettagli.RowCount

        Dim myIns As New AggScontiInRighe
        myIns.Owner = Me
        myIns.valSconto = decSc
        myIns.strSconto = StrSconto
        myIns.intTotRIghe = totRighe
        ' Modal; this handler returns only after the discount dialog has closed.
        myIns.ShowDialog()

    End Sub
    'INSERISCI SPESE
    Private Sub CalcInserisciSpesa(intIDSpeseDoc As Integer)
        Dim decImporto As Decimal
        Dim decAliquota As Decimal
        Dim sqlDRSpese As SqlClient.SqlDataReader
        Dim decImposta As Decimal

        ' The expense id is passed as a parameter, and the reader closes its connection when it is
        ' closed.
        Dim cmdSpese As SqlCommand = cl._command_for_SqlDataReader("SELECT Descrizione, AliquotaIVA, Prezzo FROM SpeseDocumento WHERE IDSpesaDoc = @IDSpesaDoc ORDER BY Descrizione")
        cmdSpese.Parameters.AddWithValue("@IDSpesaDoc", intIDSpeseDoc)
        sqlDRSpese = cmdSpese.ExecuteReader(CommandBehavior.CloseConnection)

        ' Every matching row overwrites the description, the rate and the amount, so the last row
        ' in Descrizione order wins; with no rows, txtSpesa is unchanged and both values stay 0.
        Do While sqlDRSpese.Read()
            txtSpesa.Text = Trim(sqlDRSpese("Descrizione"))
            ' A null rate or price is read as 0.
            If sqlDRSpese("AliquotaIVA") Is System.DBNull.Value Then
                decAliquota = 0
            Else
                decAliquota = sqlDRSpese("AliquotaIVA")
            End If

            If sqlDRSpese("Prezzo") Is System.DBNull.Value Then
                decImporto = 0
            Else
                decImporto = sqlDRSpese("Prezzo")
            End If

        Loop
        sqlDRSpese.Close()

        ' Tax is worked out once, from the values left by the loop: 150 at 22 gives 33.
        decImposta = DbDecimal((decImporto * decAliquota) / 100)

        ' The rate is formatted with two decimals in the current culture, like FormatNumber(…, 2)
        ' in the Validated handlers.
        txtAliqIvaSpesa.Text = String.Format("{0:N2}", decAliquota)
        txtImportoSpese.Text = FormatNumber(decImporto, SQL_intNumDecTotDoc)
        txtImpostaSpesa.Text = FormatNumber(decImposta, SQL_intNumDecTotDoc)
    End Sub

    'TXT TESTATA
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

    'CANCELLO I CONTENUTI
    Private Sub del_Libero1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles del_Libero1.LinkClicked
        txtLibero1.Clear()
    End Sub
    Private Sub del_Libero2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles del_Libero2.LinkClicked
        txtLibero2.Clear()
    End Sub
    Private Sub del_Libero3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles del_Libero3.LinkClicked
        txtLibero3.Clear()
    End Sub


    Private Sub btnLibero1_Click(sender As Object, e As EventArgs) Handles btnLibero1.Click
        Try
            ' intElementoSel is reset before the dialog opens and read after it closes; a nonzero
            ' value there is taken as the id of the chosen entry.
            intElementoSel = 0
            Dim stTxt As String
            stTxt = Trim(txtLibero1.Text)

            ' Opens the free-entry list of type 1, the same number as the field.
            MostraVociLibere(1)
            ' With no entry chosen, the field gets back its trimmed text, or Nothing if that text
            ' was empty.
            If intElementoSel = 0 Or intElementoSel = 0 Then
                If VerificaLunghezzaNulla.Len2(stTxt) = 0 Then
                    txtLibero1.Text = Nothing
                Else
                    txtLibero1.Text = stTxt
                End If
            Else
                Dim strRagSoc As String
                ' Fetches the chosen entry's description by id and puts it, trimmed, into the
                ' field.
                strRagSoc = cl.sqlScalar_str("SELECT Descrizione FROM TabVociLibere WHERE id = '" & intElementoSel & "'")
                txtLibero1.Text = Trim(strRagSoc)

            End If
        Catch ex As Exception
            ' Any error ends the handler; if the lookup fails, the field keeps the text it had
            ' before the click.
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as btnLibero1_Click, using list type 2 and txtLibero2.
    ''' </summary>
    Private Sub btnLibero2_Click(sender As Object, e As EventArgs) Handles btnLibero2.Click
        Try
            intElementoSel = 0
            Dim stTxt As String
            stTxt = Trim(txtLibero2.Text)

            MostraVociLibere(2)
            If intElementoSel = 0 Or intElementoSel = 0 Then
                If VerificaLunghezzaNulla.Len2(stTxt) = 0 Then
                    txtLibero2.Text = Nothing
                Else
                    txtLibero2.Text = stTxt
                End If
            Else
                Dim strRagSoc As String
                strRagSoc = cl.sqlScalar_str("SELECT Descrizione FROM TabVociLibere WHERE id = '" & intElementoSel & "'")
                txtLibero2.Text = Trim(strRagSoc)

            End If
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as btnLibero1_Click, using list type 3 and txtLibero3.
    ''' </summary>
    Private Sub btnLibero3_Click(sender As Object, e As EventArgs) Handles btnLibero3.Click
        Try
            intElementoSel = 0
            Dim stTxt As String
            stTxt = Trim(txtLibero3.Text)

            MostraVociLibere(3)
            If intElementoSel = 0 Or intElementoSel = 0 Then
                If VerificaLunghezzaNulla.Len2(stTxt) = 0 Then
                    txtLibero3.Text = Nothing
                Else
                    txtLibero3.Text = stTxt
                End If
            Else
                Dim strRagSoc As String
                strRagSoc = cl.sqlScalar_str("SELECT Descrizione FROM TabVociLibere WHERE id = '" & intElementoSel & "'")
                txtLibero3.Text = Trim(strRagSoc)
            End If

        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Opens the free-entry dialog modally, owned by this form, for the given list type.
    ''' </summary>
    Private Sub MostraVociLibere(tipoVoce As Integer)
        Dim myVociLibere As New DlgVociLibere
        myVociLibere.Owner = Me
        myVociLibere._TipoVoce = tipoVoce
        myVociLibere.ShowDialog()
    End Sub


    ''' <summary>
    ''' Returns True only when the number is already used and the user has been told to change it;
    ''' it returns False when the number is free or when, with Registra set, a new number has been
    ''' put in its place.
    ''' </summary>
    Public Function VerificaEsistNumDoc() As Boolean
        Dim intIDDocumento As Integer
        Dim StConcatNumero As String
        Dim StSuffissoNumero As String
        Dim rowCountConta As Integer
        Dim strCmbText As String

        VerificaEsistNumDoc = False
        ' An empty or missing id counts as 0.
        If VerificaLunghezzaNulla.Len2(txtIDBolla.Text) = 0 Then
            intIDDocumento = 0
        Else
            intIDDocumento = DbInteger(txtIDBolla.Text)
        End If

        If VerificaLunghezzaNulla.Len2(cmbNr2.Text) = 0 Then
            strCmbText = Nothing
        Else
            strCmbText = Trim(cmbNr2.Text)
        End If

        StSuffissoNumero = Nothing

        ' Joins the number and the suffix from cmbNr2; the middle part is always Nothing and adds
        ' nothing, so 15 with suffix /A is checked as 15/A.
        StConcatNumero = Trim(txtNumDoc.Text) & StSuffissoNumero & Trim(strCmbText)
        'CONTROLLO SE IL NUMERO INSERITO è GIA' PRESENTE
        If Registra = True Then
            ' With Registra set, the check gets id 0 and True; otherwise it gets this document's
            ' id and False.
            rowCountConta = _VerificaNumerazioneEsistente(StConcatNumero, 0, intTipoDocumento, True, intAnnoDocumento)
        Else
            rowCountConta = _VerificaNumerazioneEsistente(StConcatNumero, intIDDocumento, intTipoDocumento, False, intAnnoDocumento)
        End If

        ' Any count above 0 means the number is already in use.
        If rowCountConta > 0 Then
            If Registra = True Then
                ' Also changes the document date and year to today, and the new number is
                ' generated for that year.
                DataDocumento = DataNow.Date
                intAnnoDocumento = DbInteger(DataDocumento.Year)
                If VerificaLunghezzaNulla.Len2(cmbNr2.Text) = 0 Then
                    strCmbText = ""
                Else
                    strCmbText = Trim(cmbNr2.Text)
                End If
                ' The suffix is an empty string here, not Nothing, when cmbNr2 is blank.
                txtNumDoc.Text = SQL_NuovoNumeroDoc(intAnnoDocumento, strCmbText, intTipoDocumento)
                VerificaEsistNumDoc = False
                Exit Function
            Else
                ' Shows the number and the suffix exactly as typed, not trimmed together, then
                ' puts focus back on the number field.
                MessageBoxAutoClose.Show("Il Numero Documento " & Trim(txtNumDoc.Text) & Trim(cmbNr2.Text) & " è già esistente!" & vbNewLine & vbNewLine & "È necessario assegnare un altro numero" & vbNewLine & String.Empty, "attenzione")
                txtNumDoc.Focus()
                VerificaEsistNumDoc = True
                Exit Function
            End If
        End If
    End Function

    ''' <summary>
    ''' Handles deletion itself: the grid's own deletion is cancelled, and the row is removed only
    ''' after the user confirms.
    ''' </summary>
    Private Sub dgDettagli_UserDeletingRow(sender As Object, e As DataGridViewRowCancelEventArgs) Handles dgDettagli.UserDeletingRow
        Try
            If dgDettagli.RowCount = 0 Then
                Exit Sub
            End If

            ' Cancelled before any check, so every exit below leaves the row in place unless
            ' RemoveAt runs.
            e.Cancel = True

            If dgDettagli.CurrentCell Is Nothing Then
                MessageBoxAutoClose.Show("Riga non selezionata", "Attenzione")
                Exit Sub
            End If
            Dim indice As Integer
            indice = dgDettagli.CurrentCell.RowIndex
            ' The current row must also be selected, not just hold the current cell.
            If dgDettagli.CurrentRow.Selected = False Then
                MessageBoxAutoClose.Show("Riga non selezionata", "Attenzione")
                Exit Sub
            End If

            Dim result As DialogResult = MessageBox.Show("Vuoi eliminare la riga selezionata?", My.Application.Info.Title,
             MessageBoxButtons.YesNo,
             MessageBoxIcon.Question)

            If result = DialogResult.Yes Then

                ' Removes the row saved at the start of the handler, then recalculates the totals
                ' without it.
                dgDettagli.Rows.RemoveAt(indice)
                CalcoloTotali()
            End If
        Catch ex As Exception
            ' Any error leaves the grid as it was and shows no message.
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Shared by the menu item and the button; it adds missing column entries to Colonne.xml, then
    ''' opens the column editor.
    ''' </summary>
    Private Sub btnColonne_Click(sender As Object, e As EventArgs) Handles MnuImpostaColonne.Click, btnColonne.Click
        Dim strNomeDg As String = "dgDettagli"


        Dim nome As String
        Dim displayIndex As Integer
        Dim headerText As String
        Dim widthCol As Integer
        Dim visibleCol As Boolean

        ' Twenty-one column names, indices 0 to 20, passed to the column editor through PopolaDg.
        Dim Ar(20) As String
        Ar(0) = "IDRiga"
        Ar(1) = "IDFattura"
        Ar(2) = "colCheckListino"
        Ar(3) = "IDDocumento"
        Ar(4) = "NumDoc"
        Ar(5) = "colIDDicIntento"
        Ar(6) = "Listino"
        Ar(7) = "PrzUnit4dec"
        Ar(8) = "IDarticolo"
        Ar(9) = "IDCodIva"
        Ar(10) = "Anno"
        Ar(11) = "IDCategorie"
        Ar(12) = "IDTipoConto"
        Ar(13) = "IDCentroDiCosto"
        Ar(14) = "IDTaglia"
        Ar(15) = "IDColore"
        Ar(16) = "IDDocIncluso"
        Ar(17) = "IDTipoDocIncluso"
        Ar(18) = "IDTipologiaArt"
        Ar(19) = "IdFornRiferimento"
        Ar(20) = "colIDMagazzino"


        ' Must run before the file is created or loaded.
        VerificaEsistDirectoryConfigurazione()

        ' CONTROLLO SE IL FILE ESISTE, ALTRIMENTI LO CREO
        If File.Exists(pathCartellaConfig() & "\Colonne.xml") = False Then
            ' Creates a file holding only an empty ColonneDg root, so the XPath queries below
            ' always have a root to search.
            Dim xmlConf As New XmlTextWriter(pathCartellaConfig() & "\Colonne.xml", System.Text.Encoding.UTF8)
            xmlConf.WriteStartDocument(True)
            xmlConf.Formatting = Formatting.Indented
            xmlConf.Indentation = 2
            xmlConf.WriteStartElement("ColonneDg")
            xmlConf.WriteEndElement()
            xmlConf.WriteEndDocument()
            xmlConf.Close()
        End If


        ' Runs once for each grid column, in collection order rather than display order.
        For J As Integer = 0 To dgDettagli.ColumnCount - 1
            nome = dgDettagli.Columns(J).Name
            displayIndex = dgDettagli.Columns(J).DisplayIndex
            headerText = dgDettagli.Columns(J).HeaderText
            widthCol = dgDettagli.Columns(J).Width
            visibleCol = dgDettagli.Columns(J).Visible


            ' The file is loaded again for each column, so entries saved for earlier columns are
            ' seen by this query.
            Dim ds As New XmlDocument
            ds.Load(pathCartellaConfig() & "\Colonne.xml")
            ' Looks for a dgDettagli element whose IDTipoDoc and Col attributes match this
            ' document type and column name.
            Dim dice As XmlNodeList = ds.SelectNodes("/ColonneDg/" & strNomeDg & "[@IDTipoDoc='" & intTipoDocumento & "' and @Col='" & nome & "']")
            Dim conta As Integer = dice.Count
            ' Writes only columns that have no entry yet; existing entries are never updated, so a
            ' changed width or order is not saved here.
            If conta = 0 Then
                Dim dsCreate As New XmlDocument
                dsCreate.Load(pathCartellaConfig() & "\Colonne.xml")

                ' Each new element holds child elements Name, Index, HeaderText, Width and
                ' Visible, taken from the column's current state.
                Dim NuovoRigo As XmlNode = dsCreate.CreateNode(XmlNodeType.Element, strNomeDg, Nothing)

                Dim attrTipoDoc As XmlAttribute = dsCreate.CreateAttribute("IDTipoDoc")
                attrTipoDoc.Value = intTipoDocumento
                NuovoRigo.Attributes.Append(attrTipoDoc)

                Dim attrNome As XmlAttribute = dsCreate.CreateAttribute("Col")
                attrNome.Value = nome
                NuovoRigo.Attributes.Append(attrNome)


                dsCreate.DocumentElement.AppendChild(NuovoRigo)


                Dim NOrdine As XmlNode = dsCreate.CreateElement("Name")
                NOrdine.InnerText = nome


                Dim CodLar As XmlNode = dsCreate.CreateElement("Index")
                CodLar.InnerText = displayIndex

                Dim CodArert As XmlNode = dsCreate.CreateElement("HeaderText")
                CodArert.InnerText = headerText


                Dim Lar As XmlNode = dsCreate.CreateElement("Width")
                Lar.InnerText = widthCol

                Dim vis As XmlNode = dsCreate.CreateElement("Visible")
                ' The Boolean is stored as the text True or False.
                vis.InnerText = visibleCol

                NuovoRigo.AppendChild(NOrdine)
                NuovoRigo.AppendChild(CodLar)
                NuovoRigo.AppendChild(CodArert)
                NuovoRigo.AppendChild(Lar)
                NuovoRigo.AppendChild(vis)

                dsCreate.DocumentElement.AppendChild(NuovoRigo)
                ' Saved for each new column, so the file grows one column at a time.
                dsCreate.Save(pathCartellaConfig() & "\Colonne.xml")

            End If


        Next
        ' For an Integer, Nothing is 0, so with no document type the entries are written but the
        ' editor does not open.
        If intTipoDocumento = Nothing Then Exit Sub

        Dim myFrm As New ColonneDg
        myFrm.IdTipoDocumento = intTipoDocumento
        myFrm.strNomeDatagrid = strNomeDg
        ' The editor is filled with the fixed name list before it is shown modally.
        myFrm.PopolaDg(Ar)
        myFrm.Owner = Me
        myFrm.ShowDialog()

    End Sub

End Class
