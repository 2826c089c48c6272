Imports System.Data.OleDb
Imports ClosedXML.Excel
Imports System.Net.Mail
Imports System.Windows.Forms.DataVisualization.Charting
Imports Saraff.Twain
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Net.NetworkInformation
Imports System.Net.Mime.MediaTypeNames
Imports Microsoft.Reporting.WinForms
Imports System.Data.SqlClient
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Security.Cryptography
Imports System.Web
Imports System.Drawing.Printing


Partial Public Class Form_Documenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the current company's name, address, city, postcode, province, VAT number and first
    ''' phone into the loader fields of the transport sheet, reading them from the dataset returned
    ''' by ModSQL_TabAZIENDA.DSAziendaCorrente.
    ''' </summary>
    Private Sub lnkcaricaDatiIntestatarioInCaricatore_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkcaricaDatiIntestatarioInCaricatore.LinkClicked
        Dim intIDAziendaCorrente As Integer = VariabiliGlobali.intIDAziendaCorrente
        Dim strRagSoc As String, strInd As String, strDesCitta As String, strCap As String, strProv As String, strPiva As String, strTel As String
        Dim DSdatiAziendaCorrente As DataSet = ModSQL_TabAZIENDA.DSAziendaCorrente()
        ' Each row overwrites the same variables, so with several rows the last one wins; with no
        ' rows the strings stay Nothing and the text boxes end up empty.
        For y = 0 To DSdatiAziendaCorrente.Tables(0).Rows.Count - 1
            strRagSoc = CType(DSdatiAziendaCorrente.Tables(0).Rows(y)("Denominazione"), String)
            strInd = CType(DSdatiAziendaCorrente.Tables(0).Rows(y)("Indirizzo"), String)
            strDesCitta = CType(DSdatiAziendaCorrente.Tables(0).Rows(y)("Città"), String)
            strCap = CType(DSdatiAziendaCorrente.Tables(0).Rows(y)("Cap"), String)
            strProv = CType(DSdatiAziendaCorrente.Tables(0).Rows(y)("Provincia"), String)
            strPiva = CType(DSdatiAziendaCorrente.Tables(0).Rows(y)("PartitaIVA"), String)
            strTel = CType(DSdatiAziendaCorrente.Tables(0).Rows(y)("Telefono1SO"), String)
        Next y
        Me.txtRagSocCaricatore.Text = strRagSoc
        Me.txtIndirizzoCaricatore.Text = strInd
        Me.txtComuneCaricatore.Text = strDesCitta
        Me.txtCapCaricatore.Text = strCap
        Me.txtProvCaricatore.Text = strProv
        Me.txtPivaCaricatore.Text = strPiva
        Me.txtTelCaricatore.Text = strTel
    End Sub
    ''' <summary>
    ''' Copies the recipient's name, address, city, postcode, province and VAT number from the
    ''' document's recipient fields into the owner fields, and takes the phone number from the
    ''' ANAGRAFICA record linked to the document.
    ''' </summary>
    Private Sub lnkcaricaDatiDestinatarioInProprietario_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkcaricaDatiDestinatarioInProprietario.LinkClicked
        Dim strRagSoc As String, strInd As String, strDesCitta As String, strCap As String, strProv As String, strPiva As String, strTel As String
        Dim intIDAnagrafica As Integer
        ' A value whose Len2 is zero becomes an empty string; otherwise the trimmed text is used,
        ' so stray spaces never reach the owner fields.
        If Len2(txtRagSoc_D.Text) = 0 Then strRagSoc = "" Else strRagSoc = Trim(txtRagSoc_D.Text)
        If Len2(txtIndirizzo_D.Text) = 0 Then strInd = "" Else strInd = Trim(txtIndirizzo_D.Text)
        If Len2(txtCittà_D.Text) = 0 Then strDesCitta = "" Else strDesCitta = Trim(txtCittà_D.Text)
        If Len2(txtCap_D.Text) = 0 Then strCap = "" Else strCap = Trim(txtCap_D.Text)
        If Len2(txtProvincia_D.Text) = 0 Then strProv = "" Else strProv = Trim(txtProvincia_D.Text)
        If Len2(txtPIVA_D.Text) = 0 Then strPiva = "" Else strPiva = Trim(txtPIVA_D.Text)
        ' The text is converted implicitly to Integer, so the ID field must hold a whole number;
        ' an empty field gives 0.
        If Len2(Me.txtIDAnagrafica.Text) = 0 Then intIDAnagrafica = 0 Else intIDAnagrafica = Me.txtIDAnagrafica.Text
        ' The phone is not on screen, so it is read from the registry table by the ID taken above.
        strTel = Trim(cl.sqlScalar_str("SELECT Telefono FROM ANAGRAFICA WHERE IDAnagrafica ='" & intIDAnagrafica & "'").ToString)

        Me.txtRagSocProprietario.Text = strRagSoc
        Me.txtIndirizzoProprietario.Text = strInd
        Me.txtComuneProprietario.Text = strDesCitta
        Me.txtCapProprietario.Text = strCap
        Me.txtProvProprietario.Text = strProv
        Me.txtPivaProprietario.Text = strPiva
        Me.txtTelProprietario.Text = strTel
    End Sub

    ''' <summary>
    ''' Fills the loading-place address from the current company's address, city, postcode and
    ''' province; as with the loader data, the last dataset row wins.
    ''' </summary>
    Private Sub lnkCaricaDatiLuogoCaRICO_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkCaricaDatiLuogoCaRICO.LinkClicked
        Dim intIDAziendaCorrente As Integer = VariabiliGlobali.intIDAziendaCorrente
        Dim strInd As String, strDesCitta As String, strCap As String, strProv As String
        Dim DSdatiAziendaCorrente As DataSet = ModSQL_TabAZIENDA.DSAziendaCorrente()
        For y = 0 To DSdatiAziendaCorrente.Tables(0).Rows.Count - 1
            strInd = CType(DSdatiAziendaCorrente.Tables(0).Rows(y)("Indirizzo"), String)
            strDesCitta = CType(DSdatiAziendaCorrente.Tables(0).Rows(y)("Città"), String)
            strCap = CType(DSdatiAziendaCorrente.Tables(0).Rows(y)("Cap"), String)
            strProv = CType(DSdatiAziendaCorrente.Tables(0).Rows(y)("Provincia"), String)
        Next y
        Me.txtIndirizzoLuogoCarico.Text = strInd
        Me.txtComuneLuogoCarico.Text = strDesCitta
        Me.txtCapLuogoCarico.Text = strCap
        Me.txtProvLuogoCarico.Text = strProv
    End Sub
    ''' <summary>
    ''' Copies the second destination block (the _D2 fields) into the unloading-place fields,
    ''' turning zero-length values into empty strings and trimming the rest.
    ''' </summary>
    Private Sub lnkCaricaDatiDestinazioneInLuogoScarico_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkCaricaDatiDestinazioneInLuogoScarico.LinkClicked
        Dim strInd As String, strDesCitta As String, strCap As String, strProv As String
        If Len2(txtIndirizzo_D2.Text) = 0 Then strInd = "" Else strInd = Trim(txtIndirizzo_D2.Text)
        If Len2(txtCittà_D2.Text) = 0 Then strDesCitta = "" Else strDesCitta = Trim(txtCittà_D2.Text)
        If Len2(txtCap_D2.Text) = 0 Then strCap = "" Else strCap = Trim(txtCap_D2.Text)
        If Len2(txtProvincia_D2.Text) = 0 Then strProv = "" Else strProv = Trim(txtProvincia_D2.Text)
        Me.txtIndirizzoLuogoScarico.Text = strInd
        Me.txtComuneLuogoScarico.Text = strDesCitta
        Me.txtCapLuogoScarico.Text = strCap
        Me.txtProvLuogoScarico.Text = strProv

    End Sub
    ''' <summary>
    ''' Restores the saved transport sheet of document intIDDoc into the carrier, client, loader,
    ''' owner, compiler, loading-place and unloading-place fields, and into the print option.
    ''' </summary>
    Sub CaricaDatiInskTrasporto(intIDDoc As Integer)
        'RIPRISTINA i DATI salvati su DB della scheda trasporto
        Dim DS As DataSet = SQL_DSTab_SkTrasporto(intIDDoc)
        For y = 0 To DS.Tables(0).Rows.Count - 1
            ' StampaSk is read as a Boolean, and at the end of the pass it sets
            ' opzStampaSchedaTrasporto.
            Dim bitstampaSkTrasporto As Boolean = DS.Tables(0).Rows(y)("StampaSk")

            ' Only the carrier name is checked for DBNull; the other columns are assigned
            ' directly, so they must hold values for the conversion to succeed.
            If DS.Tables(0).Rows(y)("RagSocVettore") Is DBNull.Value Then
                Me.txtVettore.Text = ""
            Else
                Me.txtVettore.Text = DS.Tables(0).Rows(y)("RagSocVettore").ToString
            End If
            Me.txtIndirizzoVettore.Text = DS.Tables(0).Rows(y)("IndirizzoVettore")
            Me.txtComuneVettore.Text = DS.Tables(0).Rows(y)("ComuneVettore")
            Me.txtCapVettore.Text = DS.Tables(0).Rows(y)("CapVettore")
            Me.txtProvinciaVettore.Text = DS.Tables(0).Rows(y)("PrVettore")
            Me.txtTelVettore.Text = DS.Tables(0).Rows(y)("TelVettore")
            Me.txtPivaVettore.Text = DS.Tables(0).Rows(y)("PivaVettore")

            Me.txtRagSocCommittente.Text = DS.Tables(0).Rows(y)("RagSocCommittente")
            Me.txtIndirizzoCommittente.Text = DS.Tables(0).Rows(y)("IndirizzoCommittente")
            Me.txtCOmuneCommittente.Text = DS.Tables(0).Rows(y)("ComuneCommittente")
            Me.txtCapCommittente.Text = DS.Tables(0).Rows(y)("CapCommittente")
            Me.txtProvCommittente.Text = DS.Tables(0).Rows(y)("PrCommittente")
            Me.txtPivaCommittente.Text = DS.Tables(0).Rows(y)("PivaCommittente")
            Me.txtTelCommittente.Text = DS.Tables(0).Rows(y)("TelCommittente")

            Me.txtRagSocCaricatore.Text = DS.Tables(0).Rows(y)("RagSocCaricatore")
            Me.txtIndirizzoCaricatore.Text = DS.Tables(0).Rows(y)("IndirizzoCaricatore")
            Me.txtComuneCaricatore.Text = DS.Tables(0).Rows(y)("ComuneCaricatore")
            Me.txtCapCaricatore.Text = DS.Tables(0).Rows(y)("CapCaricatore")
            Me.txtProvCaricatore.Text = DS.Tables(0).Rows(y)("PrCaricatore")
            Me.txtPivaCaricatore.Text = DS.Tables(0).Rows(y)("PivaCaricatore")
            Me.txtTelCaricatore.Text = DS.Tables(0).Rows(y)("TelCaricatore")

            Me.txtRagSocProprietario.Text = DS.Tables(0).Rows(y)("RagSocProprietario")
            Me.txtIndirizzoProprietario.Text = DS.Tables(0).Rows(y)("IndirizzoProprietario")
            Me.txtComuneProprietario.Text = DS.Tables(0).Rows(y)("ComuneProprietario")
            Me.txtCapProprietario.Text = DS.Tables(0).Rows(y)("CapProprietario")
            Me.txtProvProprietario.Text = DS.Tables(0).Rows(y)("PrProprietario")
            Me.txtPivaProprietario.Text = DS.Tables(0).Rows(y)("PivaProprietario")
            Me.txtTelProprietario.Text = DS.Tables(0).Rows(y)("TelProprietario")

            Me.txtNominativoCompilatore.Text = DS.Tables(0).Rows(y)("NominativoCompilatore")

            Me.txtIndirizzoLuogoCarico.Text = DS.Tables(0).Rows(y)("IndirizzoLuogocarico")
            Me.txtComuneLuogoCarico.Text = DS.Tables(0).Rows(y)("ComuneLuogoCarico")
            Me.txtCapLuogoCarico.Text = DS.Tables(0).Rows(y)("CapLuogoCarico")
            Me.txtProvLuogoCarico.Text = DS.Tables(0).Rows(y)("PrLuogocarico")

            Me.txtIndirizzoLuogoScarico.Text = DS.Tables(0).Rows(y)("IndirizzoLuogoScarico")
            Me.txtComuneLuogoScarico.Text = DS.Tables(0).Rows(y)("ComuneLuogoScarico")
            Me.txtCapLuogoScarico.Text = DS.Tables(0).Rows(y)("CapLuogoScarico")
            Me.txtProvLuogoScarico.Text = DS.Tables(0).Rows(y)("PrLuogoScarico")
            If bitstampaSkTrasporto = True Then
                Me.opzStampaSchedaTrasporto.Checked = True
            Else
                Me.opzStampaSchedaTrasporto.Checked = False
            End If
        Next y
        ' Runs after the loop, so it sees the restored fields and print option.
        AbilitaDisabilitaSkrasporti()

    End Sub

    Private Sub panelPulsanti_Paint(sender As Object, e As PaintEventArgs) Handles panelPulsanti.Paint

    End Sub
    ''' <summary>
    ''' Opens FrmAggDataSaldoDoc modally, with this form as owner, passing the document ID and the
    ''' current balance date.
    ''' </summary>
    Private Sub linkModDataSaldoDoc_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles linkModDataSaldoDoc.LinkClicked
        Dim newFrm As New FrmAggDataSaldoDoc
        ' The ID text is converted implicitly to Integer, so a document ID must already be
        ' present.
        Dim intIDDoc As Integer = Me.txtIDDoc.Text
        Dim strDatasaldo As String
        newFrm.Owner = Me
        ' When the box shows only the mask separators "  /  /", no date has been entered and
        ' Nothing is passed instead of a date string.
        If Me.txtDataSaldoDoc.Text = "  /  /" Then strDatasaldo = Nothing Else strDatasaldo = CType(Trim(Me.txtDataSaldoDoc.Text), String)
        newFrm.Inizializza(Me, intIDDoc, strDatasaldo)
        newFrm.ShowDialog()
    End Sub
    ''' <summary>
    ''' Clears the balance date on screen.
    ''' </summary>
    Private Sub lnkCancellaDataSaldo_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkCancellaDataSaldo.LinkClicked
        ' Clear, not Text = Nothing: Mono's MaskedTextBox throws on a Nothing text.
        Me.txtDataSaldoDoc.Clear()
    End Sub
    Private Sub btnReportPdf_Click(sender As Object, e As EventArgs) Handles btnReportPdf.Click
        ' Builds the PDF without sending it by e-mail.
        Crea_Pdf(False)
    End Sub
    ''' <summary>
    ''' Builds the PDF and then e-mails it, after the same unsaved-changes check that Crea_Pdf
    ''' performs.
    ''' </summary>
    Private Sub btnInviaMail_Click(sender As Object, e As EventArgs) Handles btnInviaMail.Click
        Dim intid As Integer = Convert.ToInt32(txtIDDoc.Text)
        ' ID 0 means the document has not been saved yet, so nothing happens and no message is
        ' shown.
        If intid = 0 Then Exit Sub
        Try
            ' The taxable total stored for the document is compared with the one on screen; if
            ' they differ, the document has unsaved changes and sending is blocked. Any error
            ' during the check is ignored and the PDF step goes ahead.
            Dim importoSaldo As Decimal = cl._sqlScalar_dec("Select TotaleImponibile from TabDocumenti WHERE IDDocumento = '" & intid & "'")
            If importoSaldo <> Convert.ToDecimal(txtTotImponibile.Text) Then
                MessageBoxAutoClose.Show("Modificare prima il documento!", "attenzione")
                Exit Sub
            End If
        Catch ex As Exception

        End Try
        Crea_Pdf(True)
    End Sub

    ''' <summary>
    ''' Checks that the document is saved, that its stored taxable total matches the screen and that
    ''' it has detail rows. It then passes the document to AperturaForm.visRegDocPDF, which creates
    ''' the PDF and, when bitInviaEmailDopoPdf is True, sends it.
    ''' </summary>
    Public Sub Crea_Pdf(bitInviaEmailDopoPdf As Boolean)
        ' The collection holds only this document's ID and is passed as colltipodoc, so one call
        ' produces one document.
        Dim mycollectionDocumenti As New Collection
        mycollectionDocumenti.Clear()
        Dim intID As Integer = Convert.ToInt32(txtIDDoc.Text)

        Dim intPre As Integer
        Dim bitivato As Boolean

        Dim xntDesraggiatoPdf As Integer
        Dim colltipodoc As Object

        If intID = 0 Then
            MessageBoxAutoClose.Show("Registrare prima il documento!", "attenzione")
            Exit Sub
        End If

        'chk Modifiche
        Try
            ' Same unsaved-changes check as in btnInviaMail_Click: a mismatch stops the process,
            ' and an exception during the comparison lets it continue.
            Dim importoSaldo As Decimal = cl._sqlScalar_dec("Select TotaleImponibile from TabDocumenti WHERE IDDocumento = '" & intID & "'")
            If importoSaldo <> Convert.ToDecimal(txtTotImponibile.Text) Then
                MessageBoxAutoClose.Show("Modificare prima il documento!", "attenzione")
                Exit Sub
            End If
        Catch ex As Exception

        End Try

        ' A document without detail rows produces no PDF.
        If dgDettagli.RowCount() = 0 Then
            MessageBoxAutoClose.Show("Non sono presenti articoli! Impossibile creare il file pdf!", "attenzione")
            Exit Sub
        End If

        ' The VAT-inclusive price option is passed on so the PDF uses the same price basis as the
        ' form.
        bitivato = opzInsPrzIvato.Checked

        mycollectionDocumenti.Add(intID)

        colltipodoc = mycollectionDocumenti

        ' The production-date/lot option becomes the integer flag 1 or 0 expected by visRegDocPDF.
        If opzDataProduzLotto.Checked Then
            xntDesraggiatoPdf = 1
        Else
            xntDesraggiatoPdf = 0
        End If

        ' Types 1, 14, 2, 7, 9, 4, 5, 6, 12 and 8 are handled; any other type produces no PDF and
        ' shows no message.
        Select Case intTipoDocumento
            Case 1, 14
                'preventivo
                AperturaForm.visRegDocPDF(Me, intTipoDocumento, intID, "", "", "", bitivato, colltipodoc, xntDesraggiatoPdf, bitInviaEmailDopoPdf, False)
            ' Invoices are the only case that passes strTipoFatt; every other type passes an empty
            ' string in that position.
            Case 2
                'fattura
                AperturaForm.visRegDocPDF(Me, intTipoDocumento, intID, strTipoFatt, "", "", bitivato, colltipodoc, xntDesraggiatoPdf, bitInviaEmailDopoPdf, False)
            Case 7
                'FATTURA di VENDITA OCCASIONALE
                AperturaForm.visRegDocPDF(Me, intTipoDocumento, intID, "", "", "", bitivato, colltipodoc, xntDesraggiatoPdf, bitInviaEmailDopoPdf, False)
            Case 9
                'RICEVUTA FISCALE
                AperturaForm.visRegDocPDF(Me, intTipoDocumento, intID, "", "", "", bitivato, colltipodoc, xntDesraggiatoPdf, bitInviaEmailDopoPdf, False)
            Case 4
                'DDT
                AperturaForm.visRegDocPDF(Me, intTipoDocumento, intID, "", "", "", bitivato, colltipodoc, xntDesraggiatoPdf, bitInviaEmailDopoPdf, False)
            Case 5
                'Ordine cliente
                AperturaForm.visRegDocPDF(Me, intTipoDocumento, intID, "", "", "", bitivato, colltipodoc, xntDesraggiatoPdf, bitInviaEmailDopoPdf, False)
            Case 6
                'Ordine fornitore
                AperturaForm.visRegDocPDF(Me, intTipoDocumento, intID, "", "", "", bitivato, colltipodoc, xntDesraggiatoPdf, bitInviaEmailDopoPdf, False)
            Case 12
                'Rapportino x Conto Terzi
                AperturaForm.visRegDocPDF(Me, intTipoDocumento, intID, "", "", "", bitivato, colltipodoc, xntDesraggiatoPdf, bitInviaEmailDopoPdf, False)
            Case 8
                'fattura Immediata
                AperturaForm.visRegDocPDF(Me, intTipoDocumento, intID, "", "", "", bitivato, colltipodoc, xntDesraggiatoPdf, bitInviaEmailDopoPdf, False)
            Case Else
                ' Comando da eseguire se nessuna delle condizioni è soddisfatta
        End Select
    End Sub

    ''' <summary>
    ''' Multiplies each article's weight by its row quantity, adds the results, and writes the total
    ''' into txtPeso. For example, rows with weight 1.5 × quantity 4 and weight 2 × quantity 3 give
    ''' 6 + 6 = 12.
    ''' </summary>
    Private Sub btnCalcolaPeso_Click(sender As Object, e As EventArgs) Handles btnCalcolaPeso.Click
        ''''calcola peso
        If dgDettagli.RowCount = 0 Then
            Exit Sub
        End If

        Dim i As Integer = 0
        Dim intIDArt As Integer

        Dim decpeso, pesoTotale, Qta As Single
        ' Nothing for a Single is 0, so the sum starts from zero.
        pesoTotale = Nothing
        '///Controllo Articoli Rimanenti
        While (i <> dgDettagli.RowCount)
            intIDArt = CType(dgDettagli(nCol_IDarticolo, i).Value, Integer)
            ' Rows whose article ID converts to 0 have no article weight and are skipped.
            If intIDArt <> 0 Then
                decpeso = SQL_PesoArticolo(intIDArt)
                Qta = CType(dgDettagli(nCol_Quantità, i).Value, Single)
                decpeso = decpeso * Qta

                pesoTotale = pesoTotale + decpeso
            End If

            i = i + 1
        End While
        ' The Single total is converted to text in the current culture's format.
        Me.txtPeso.Text = pesoTotale

    End Sub

    ''' <summary>
    ''' Rebuilds DSCalcolaPeso with one row per article line, holding the unit of measure, unit
    ''' weight and quantity. The weight is not multiplied by the quantity here, so any code reading
    ''' the table must do that itself.
    ''' </summary>
    Public Sub Calc_PesoArticoliInDoc()
        If dgDettagli.RowCount = 0 Then
            Exit Sub
        End If
        Dim i As Integer = 0
        Dim decpeso As Decimal
        Dim stringUM As String
        ' Must run first because it replaces DSCalcolaPeso with a new, empty table.
        CreaDataTableCalcoloPeso()

        '///Controllo Articoli Rimanenti
        While (i <> dgDettagli.RowCount)
            Dim intIDArt As Integer = CType(dgDettagli(nCol_IDarticolo, i).Value, Integer)
            ' As in btnCalcolaPeso_Click, rows with article ID 0 are left out of the table.
            If intIDArt <> 0 Then
                Dim Qta As Decimal = CType(dgDettagli(nCol_Quantità, i).Value, Decimal)
                decpeso = SQL_PesoArticolo(intIDArt)  'carica peso da tabella articoli

                stringUM = SQL_UMPesoArticolo(intIDArt)
                Dim newRow As DataRow = DSCalcolaPeso.Tables("TabcalcPeso").NewRow()
                newRow("UM") = stringUM
                newRow("Peso") = decpeso
                newRow("Qta") = Qta
                DSCalcolaPeso.Tables("TabcalcPeso").Rows.Add(newRow)
                ' Rows are marked unchanged, so the table reports no pending changes.
                DSCalcolaPeso.AcceptChanges()
            End If
            i = i + 1
        End While

    End Sub

    ''' <summary>
    ''' Empties the old DSCalcolaPeso, then replaces it with a new dataset holding a single
    ''' TabcalcPeso table with columns UM (String), Peso (Decimal) and Qta (Decimal). DTCalcolaPeso
    ''' points to that same table.
    ''' </summary>
    Private Sub CreaDataTableCalcoloPeso()
        DSCalcolaPeso.Clear()
        Dim ds As DataSet = New DataSet()
        Dim rec As DataTable
        rec = ds.Tables.Add("TabcalcPeso")
        rec.Columns.Add("UM", Type.GetType("System.String"))
        rec.Columns.Add("Peso", Type.GetType("System.Decimal"))
        rec.Columns.Add("Qta", Type.GetType("System.Decimal"))
        DSCalcolaPeso = ds
        DTCalcolaPeso = rec
    End Sub
    ''' <summary>
    ''' Sets the VAT rate of row numRiga, recomputes its VAT-inclusive price from the 4-decimal net
    ''' unit price, then calls CalcoliInDettagli so the row's totals use the new rate.
    ''' </summary>
    Public Sub MOdificaAliquotaInDg(int_IDCodIva As Integer, DescrAliqIva As String, numRiga As Integer)

        ' ID 0 means no rate is chosen, so the cell shows the prompt "Scegliere Aliquota";
        ' otherwise it shows the description with the "  (Apri...)" suffix.
        If int_IDCodIva = 0 Then
            dgDettagli(nCol_AliquotaIVA, numRiga).Value = "Scegliere Aliquota"
        Else
            dgDettagli(nCol_AliquotaIVA, numRiga).Value = DescrAliqIva & "  (Apri...)"
        End If
        dgDettagli(nCol_IDCodIva, numRiga).Value = int_IDCodIva
        Dim decPrezzoIvato, aliquotaiva, PrezzoNoIva As Decimal
        PrezzoNoIva = CType(dgDettagli(nCol_PrzUnit4dec, numRiga).Value, Decimal)
        decPrezzoIvato = CalcoloIVA(PrezzoNoIva, int_IDCodIva)
        dgDettagli(ncol_PrzIvaIncl, numRiga).Value = decPrezzoIvato

        ' Runs last so the recalculation sees the new VAT code and VAT-inclusive price.
        CalcoliInDettagli(numRiga)

    End Sub
    ''' <summary>
    ''' Applies a price and three discounts taken from price history to row numRiga. The price is
    ''' written to both the 4-decimal and the VAT-excluded columns, the VAT-inclusive price is
    ''' recomputed with the row's existing VAT code, and the row totals are then recalculated.
    ''' </summary>
    Public Sub ModificaPrezzoDaStorico(przIvaEscl As Decimal, numRiga As Integer, sc1 As Decimal, sc2 As Decimal, sc3 As Decimal)
        Dim decPrezzoIvato, aliquotaiva, PrezzoNoIva As Decimal
        dgDettagli(nCol_PrzUnit4dec, numRiga).Value = przIvaEscl
        dgDettagli(nCol_PrzIvaEscl, numRiga).Value = przIvaEscl
        dgDettagli(nCol_Sconto1, numRiga).Value = sc1
        dgDettagli(nCol_Sconto2, numRiga).Value = sc2
        dgDettagli(nCol_Sconto3, numRiga).Value = sc3
        Dim intCodIva As Integer = CType(dgDettagli(nCol_IDCodIva, numRiga).Value, Integer)
        PrezzoNoIva = CType(dgDettagli(nCol_PrzUnit4dec, numRiga).Value, Decimal)
        decPrezzoIvato = CalcoloIVA(PrezzoNoIva, intCodIva)
        dgDettagli(ncol_PrzIvaIncl, numRiga).Value = decPrezzoIvato

        CalcoliInDettagli(numRiga)

    End Sub
    ''' <summary>
    ''' Stores the cost centre ID in the row; ID 0 shows the generic "Centri di Costo  (Apri...)"
    ''' label instead of a description.
    ''' </summary>
    Public Sub ModificaCentriCostoInDg(intID As Integer, Descriz As String, numRiga As Integer)

        If intID = 0 Then
            dgDettagli(ncol_CentroDiCosto, numRiga).Value = "Centri di Costo  (Apri...)"
        Else
            dgDettagli(ncol_CentroDiCosto, numRiga).Value = Descriz & "  (Apri...)"
        End If
        dgDettagli(ncol_IDCentroDiCosto, numRiga).Value = intID

    End Sub

    ''' <summary>
    ''' Stores the account type ID in the row; ID 0 shows the generic "Tipo di Conto  (Apri...)"
    ''' label.
    ''' </summary>
    Public Sub ModificaTipoContoInDg(intID As Integer, Descriz As String, numRiga As Integer)
        If intID = 0 Then
            dgDettagli(ncol_TipoConto, numRiga).Value = "Tipo di Conto  (Apri...)"
        Else
            dgDettagli(ncol_TipoConto, numRiga).Value = Descriz & "  (Apri...)"
        End If
        dgDettagli(nCol_IDTipoConto, numRiga).Value = intID

    End Sub

    ''' <summary>
    ''' Sets the warehouse of row numRiga, then reloads the row's stock for that warehouse, keyed by
    ''' article, typology, size, colour, serial/lot, lot dates and reference supplier. Errors are
    ''' shown in a message box and are not passed back to the caller.
    ''' </summary>
    Public Sub ModificaMagazzinoInDg(intIDMag As Integer, Descriz As String, numRiga As Integer)
        Try
            If dgDettagli Is Nothing Then Exit Sub
            ' An out-of-range index is raised as an exception so that the handler below reports
            ' it, with the row and warehouse ID.
            If numRiga < 0 OrElse numRiga >= dgDettagli.Rows.Count Then
                Throw New IndexOutOfRangeException("Indice riga non valido: " & numRiga.ToString)
            End If

            Dim riga As DataGridViewRow = dgDettagli.Rows(numRiga)
            ' The grid's new-entry row is left untouched.
            If riga Is Nothing OrElse riga.IsNewRow Then Exit Sub

            If intIDMag = 0 Then
                riga.Cells(nCol_Magazzino).Value = "Magazzino  (Apri...)"
            Else
                riga.Cells(nCol_Magazzino).Value = Mod_SqlDataHelper.SafeText(Descriz).Trim & "  (Apri...)"
            End If

            ' The ID cell is addressed by the column name "colIDMagazzino", not by a column index
            ' variable.
            riga.Cells("colIDMagazzino").Value = intIDMag

            Dim intIDTipologia As Integer = CType(Mod_SqlDataHelper.DbDecimal(riga.Cells(ncol_IDTipologiaArt).Value), Integer)
            Dim strTaglia As String = Mod_SqlDataHelper.SafeText(riga.Cells(ncol_Taglia).Value)
            Dim strColore As String = Mod_SqlDataHelper.SafeText(riga.Cells(ncol_Colore).Value)
            Dim strSeriale As String = Mod_SqlDataHelper.SafeText(riga.Cells(ncol_SerialeLotto).Value)
            Dim dtScadLotto As Date? = Mod_SqlDataHelper.ToNullableDate(riga.Cells(ncol_DataScadLotto).Value)
            Dim dtProdLotto As Date? = Mod_SqlDataHelper.ToNullableDate(riga.Cells(nCol_DataProdLotto).Value)
            Dim intIdFornRif As Integer = CType(Mod_SqlDataHelper.DbDecimal(riga.Cells(ncol_IdFornRif).Value), Integer)
            Dim intIDArticolo As Integer = CType(Mod_SqlDataHelper.DbDecimal(riga.Cells(nCol_IDarticolo).Value), Integer)

            ' Without an article there is no stock to look up, so the stock is set to 0 and the
            ' query is skipped.
            If intIDArticolo = 0 Then
                riga.Cells(ncol_Giacenza).Value = 0
                Exit Sub
            End If

            riga.Cells(ncol_Giacenza).Value = ModSQL_MOvimentazione.SQL_RicavaGiacenzaArticoloPerTipologiaArt(
                intIDArticolo,
                intIDMag,
                intIDTipologia,
                strTaglia,
                strColore,
                strSeriale,
                dtScadLotto,
                dtProdLotto,
                intIdFornRif,
                0
            )
        Catch ex As Exception
            MessageBox.Show("Si è verificato un errore durante la modifica del magazzino nella riga del documento." & Environment.NewLine & Environment.NewLine &
                            "Riga: " & numRiga.ToString & Environment.NewLine &
                            "ID magazzino: " & intIDMag.ToString & Environment.NewLine &
                            "Dettaglio tecnico: " & ex.Message,
                            "Evralix", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Loads the price of article intIDArt from price list int_Listino into row numRiga, updates
    ''' the list label and ID, and recalculates the row. If the list has no row for the article, the
    ''' existing prices stay but the label and ID still change; if it has several rows, the last one
    ''' wins.
    ''' </summary>
    Public Sub ModificaListiniInDg(intIDArt As Integer, int_Listino As Integer, numRiga As Integer)
        Dim decprzListino, prezzoivato As Decimal
        Dim ds As DataSet = SQL_TabListiniPrezzi(intIDArt, int_Listino)
        For t = 0 To ds.Tables(0).Rows.Count - 1
            ' The list price is rounded to 4 decimals; for example, 12.34567 becomes 12.3457.
            decprzListino = CType(FormatNumber(ds.Tables(0).Rows(t)("Prezzo"), 4), Decimal)
            prezzoivato = CType(ds.Tables(0).Rows(t)("PrezzoIvato"), Decimal)
            dgDettagli(nCol_PrzUnit4dec, numRiga).Value = decprzListino
            dgDettagli(nCol_PrzIvaEscl, numRiga).Value = decprzListino
            dgDettagli(ncol_PrzIvaIncl, numRiga).Value = prezzoivato
        Next
        ' List 0 shows "Nessun Listino"; any other list shows its name from RicavaNomeListino with
        ' the "  (Apri...)" suffix.
        If int_Listino = 0 Then
            dgDettagli(ncol_ModListino, numRiga).Value = "Nessun Listino"
        Else
            dgDettagli(ncol_ModListino, numRiga).Value = RicavaNomeListino(int_Listino) & "  (Apri...)"
        End If
        dgDettagli(nCol_Listino, numRiga).Value = int_Listino
        ' The totals are computed from the 4-decimal price before it is reformatted below.
        CalcoliInDettagli(numRiga)
        Dim Prezzo As Decimal = CType(dgDettagli(nCol_PrzIvaEscl, numRiga).Value, Decimal)

        ' The VAT-excluded price is formatted to the number of price decimals from
        ' SQL_intNumDecPrz through txtValoreCella, and the cell then holds that formatted string.
        ' With 2 decimals, 12.3457 becomes 12.35, shown with the current culture's separators.
        txtValoreCella.Text = FormatNumber(Prezzo, SQL_intNumDecPrz())
        dgDettagli(nCol_PrzIvaEscl, numRiga).Value = FormatNumber(txtValoreCella.Text, SQL_intNumDecPrz())


    End Sub
End Class
