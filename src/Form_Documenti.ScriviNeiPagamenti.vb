Imports System.Data.SqlClient
Imports System.Data.Common
Imports CrystalDecisions.CrystalReports.Engine

Imports iTextSharp.text
Imports iTextSharp.text.xml
Imports iTextSharp.text.pdf


Imports System.Drawing.Printing

Imports System.Security.AccessControl

Imports ClosedXML.Excel
Imports Microsoft.Office.Interop
Imports Saraff.Twain
Imports Saraff.Twain.TWAIN
Imports Newtonsoft.Json
Imports Microsoft.Reporting.WinForms
Imports Zen.Barcode
Imports System.Drawing.Imaging
Imports System.Net.Mail


Partial Public Class Form_Documenti
    Inherits System.Windows.Forms.Form

    Public Sub ApriFormGestPagamento()
        Try
            If dgRatePagamenti Is Nothing OrElse dgRatePagamenti.RowCount = 0 Then Exit Sub
            If dgRatePagamenti.CurrentCell Is Nothing Then Exit Sub

            Dim intRiga As Integer = dgRatePagamenti.CurrentCell.RowIndex
            If intRiga < 0 OrElse intRiga >= dgRatePagamenti.Rows.Count Then Exit Sub

            Dim dgrow As DataGridViewRow = dgRatePagamenti.Rows(intRiga)
            If dgrow Is Nothing OrElse dgrow.IsNewRow Then Exit Sub

            ' The customer ID is read from the text box and rounded to an Integer by CInt. A zero
            ' ID stops the edit before any row data is read.
            Dim intIDAnagrafica As Integer = CInt(Mod_SqlDataHelper.DbDecimal(txtIDAnagrafica.Text))
            If intIDAnagrafica = 0 Then
                MessageBox.Show(
                "Selezionare un cliente valido prima di modificare il pagamento.",
                "Evralix",
                MessageBoxButtons.OK,
                MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' bitAcconto stays 0 and is passed to VisualizzaDati as is. The row's own acconto flag
            ' reaches the dialog separately, through fPag.bitAcconto.
            Dim bitAcconto As Integer = 0
            Dim dtDataDocumento As Date? = Mod_SqlDataHelper.ToNullableDate(DataDoc.Text)
            If Not dtDataDocumento.HasValue Then
                MessageBox.Show(
                "La data del documento non è valida.",
                "Evralix",
                MessageBoxButtons.OK,
                MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' The row's due date is required. The payment date further down may be empty and is
            ' passed to the dialog as a nullable value.
            Dim dataScadenza As Date? = Mod_SqlDataHelper.ToNullableDate(dgrow.Cells("dgDataRata").Value)
            If Not dataScadenza.HasValue Then
                MessageBox.Show(
                "La data di scadenza della rata non è valida.",
                "Evralix",
                MessageBoxButtons.OK,
                MessageBoxIcon.Warning)
                Exit Sub
            End If

            Dim int_TipoDoc As Integer = CInt(Mod_SqlDataHelper.DbDecimal(txtIDDoc.Text))
            Dim nrLetteraAggiuntiva As String = ""
            ' The additional letter from cmbNr2 is appended only when that box has text. Otherwise
            ' the suffix stays an empty string.
            If VerificaLunghezzaNulla.Len2(cmbNr2.Text) <> 0 Then nrLetteraAggiuntiva = Mod_SqlDataHelper.SafeText(cmbNr2.Text).Trim
            ' str_NumeroDoc joins the number and the letter but leaves out the series. For number
            ' 12 and letter B it is "12B", and this is what VisualizzaDati receives as the
            ' document number.
            Dim str_NumeroDoc As String = Mod_SqlDataHelper.SafeText(txtNumDoc.Text).Trim & nrLetteraAggiuntiva
            Dim str_Serie As String = Mod_SqlDataHelper.SafeText(txtNumerazAnno.Text).Trim
            ' numDocCompleto puts the series between the number and the letter. With series text
            ' "/X" the example above becomes "12/XB", and this fuller form is the one shown in the
            ' description.
            Dim numDocCompleto As String = Mod_SqlDataHelper.SafeText(txtNumDoc.Text).Trim & str_Serie & nrLetteraAggiuntiva
            Dim str_Descr As String = Mod_SqlDataHelper.SafeText(txtNomInModifica.Text).Trim
            ' This sets the form-level strDescrizioneDocumento, so any later code that reads that
            ' field sees the description of the last row opened here. The date is always written
            ' as day/month/year.
            strDescrizioneDocumento = strNomeDocumento & " N° " & numDocCompleto & " (" & str_Descr & ")  - del " & dtDataDocumento.Value.ToString("dd/MM/yyyy")

            Dim str_tipoPagam As String = Mod_SqlDataHelper.SafeText(dgrow.Cells("dgTipoPagamento").Value)
            Dim dbl_ImportoPagamento As Decimal = Mod_SqlDataHelper.DbDecimal(dgrow.Cells("dgImportoRata").Value)
            Dim int_IDModPag As Integer = CInt(Mod_SqlDataHelper.DbDecimal(dgrow.Cells("dgIDModPagamento").Value))
            Dim intTipoConto As Integer = CInt(Mod_SqlDataHelper.DbDecimal(dgrow.Cells("dgTipoConto").Value))
            Dim data_scadPagamento As Date? = Mod_SqlDataHelper.ToNullableDate(dgrow.Cells("dgDataPagamento").Value)
            Dim str_AccreditoinConto As String = Mod_SqlDataHelper.SafeText(dgrow.Cells("dgAccreditoInConto").Value)
            Dim bitSaldato As Boolean = Mod_SqlDataHelper.DbBoolean(dgrow.Cells("dgSaldato").Value)
            Dim bitEntrata As Boolean = Mod_SqlDataHelper.DbBoolean(dgrow.Cells("dgEntrata").Value)
            Dim bitUscita As Boolean = Mod_SqlDataHelper.DbBoolean(dgrow.Cells("dgUscita").Value)
            Dim dblImportoSaldatoDoc As Decimal = Mod_SqlDataHelper.DbDecimal(dgrow.Cells("dgImportoSaldato").Value)
            Dim data_VersAssegno As Date? = Mod_SqlDataHelper.ToNullableDate(dgrow.Cells("ColDataVersAssegni").Value)
            Dim AssegnoIncassato As Boolean = Mod_SqlDataHelper.DbBoolean(dgrow.Cells("ColAssegnoIncassato").Value)
            Dim strNoteRata As String = Mod_SqlDataHelper.SafeText(dgrow.Cells("dgNote").Value)
            Dim bitAcconto_pagamento As Boolean = Mod_SqlDataHelper.DbBoolean(dgrow.Cells("dgAcconto").Value)

            ' The document settlement date may be empty and is passed on as Nothing.
            Dim strDataSaldoDoc As Date? = Mod_SqlDataHelper.ToNullableDate(txtDataSaldoDoc.Text)
            Dim intIDBancaAzienda As Integer = 0
            ' A company bank ID is read only when the row is credited to "Banca". For every other
            ' credit type the dialog receives 0.
            If str_AccreditoinConto = "Banca" Then
                intIDBancaAzienda = CInt(Mod_SqlDataHelper.DbDecimal(dgrow.Cells("dgIDBancaAzienda").Value))
            End If

            ' The Using block disposes the payment dialog once ShowDialog returns. The row index
            ' is passed as text so the dialog can refer back to the edited grid row.
            Using fPag As New Form_Pagamento
                fPag.Owner = Me
                fPag.PopolaTipoPagamentoFattPA()
                fPag.cmbTipoPagamento.Text = ""
                fPag.txtNumRiga.Text = intRiga.ToString()
                fPag.bitAcconto = bitAcconto_pagamento
                If Not bitAcconto_pagamento Then
                    fPag.lblTipoPagamento.Text = "Scadenza"
                Else
                    fPag.lblTipoPagamento.Text = "Acconto"
                End If

                ' The three CDec conversions of the form totals throw on non-numeric text. The
                ' Catch below then reports the error, and the dialog is not shown.
                fPag.VisualizzaDati(
                intIDAnagrafica,
                int_TipoDoc,
                intTipoDocumento,
                str_Descr,
                strDescrizioneDocumento,
                dtDataDocumento.Value,
                str_NumeroDoc,
                dataScadenza.Value,
                dbl_ImportoPagamento,
                int_IDModPag,
                intTipoConto,
                data_scadPagamento,
                str_AccreditoinConto,
                bitSaldato,
                CDec(txtTotImportoPagamento.Text),
                "MODIFICA",
                CDec(txtSaldato.Text),
                CDec(txtDaSaldare.Text),
                bitAcconto,
                dblImportoSaldatoDoc,
                bitEntrata,
                bitUscita,
                strDataSaldoDoc,
                intIDBancaAzienda,
                strNoteRata,
                str_tipoPagam,
                data_VersAssegno,
                AssegnoIncassato)

                fPag.btnConfermaPagato.Text = "Modifica"
                fPag.BackColor = Color.LightYellow
                fPag.ShowDialog()
            End Using

            ' The balance is recalculated after every close of the dialog, whatever the dialog
            ' result, because ShowDialog's return value is not checked.
            RicalcolaSaldoPagamenti()
        Catch ex As Exception
            MessageBox.Show(
            "Si è verificato un errore durante l'apertura della gestione pagamento." & Environment.NewLine & Environment.NewLine &
            "Dettaglio tecnico: " & ex.Message,
            "Evralix",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' The document date for commissions comes from the DataDocumento field first, falling back to
    ''' the DataDoc picker value. Any conversion error yields Nothing instead of an exception.
    ''' </summary>
    Private Function RicavaDataDocumentoProvvigione() As Date?
        Try
            Dim documentoData As Date? = Mod_SqlDataHelper.ToNullableDate(DataDocumento)

            If Not documentoData.HasValue Then
                documentoData = Mod_SqlDataHelper.ToNullableDate(DataDoc.Value)
            End If

            Return documentoData
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' A settlement date is produced only when opzLiquidata is checked. The typed text wins over
    ''' the date picker, and the time part is always dropped.
    ''' </summary>
    Private Function RicavaDataLiquidazioneProvvigione() As DateTime?
        Try
            If Not opzLiquidata.Checked Then
                Return Nothing
            End If

            Dim dataLiquidazione As Date? = Mod_SqlDataHelper.ToNullableDate(txtDataLiquidazione.Text)

            If Not dataLiquidazione.HasValue Then
                dataLiquidazione = Mod_SqlDataHelper.ToNullableDate(dteDataLiquidazione.Value)
            End If

            If dataLiquidazione.HasValue Then
                ' As a side effect, the text box is rewritten in the formatted form of the chosen
                ' date. Calling this method therefore also normalises what the user sees.
                txtDataLiquidazione.Text = Mod_SqlDataHelper.DataPerDescrizione(dataLiquidazione.Value.Date)
                Return dataLiquidazione.Value.Date
            End If

            Return Nothing
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' This is a string form of the settlement date built on the method above. It returns Nothing
    ''' when the option is off or no date can be read, and it also triggers the text box rewrite.
    ''' </summary>
    Private Function RicavaValoreDataLiquidazioneProvvigione() As String
        Try
            Dim dataLiquidazione As Date? = RicavaDataLiquidazioneProvvigione()

            If dataLiquidazione.HasValue Then
                Return Mod_SqlDataHelper.DataPerDescrizione(dataLiquidazione.Value.Date)
            End If

            Return Nothing
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' For each grid row, in order, the rate is written, its new payment ID is read back, and a
    ''' first-note accounting entry is written when the rate is settled. Exceptions are not caught
    ''' here, so a failing conversion or query stops the loop part way and reaches the caller.
    ''' </summary>
    Public Sub ScriviNeiPagamenti(intIDDoc As Integer, strDescrizioneDocumento As String)
        Dim int_IDModPag As Integer
        Dim strTipoPagamento As String
        Dim strNumeroDoc As String
        Dim strEntrata As String
        Dim strPrefissoCausale As String
        Dim varNormaleGarantito As Boolean
        Dim dblImportoPagamento As Decimal
        Dim bitSaldato As Boolean
        Dim strNomeCliente As String
        Dim strCoordinateBanc As String
        Dim dblImportoSaldatoDoc As Decimal
        Dim dblImportoResiduo As Decimal
        Dim strCausaleContab As String
        Dim strEstremiDoc As String
        Dim IntTipoDestinaz As Integer
        Dim int_IDBancaAzienda As Integer
        Dim int_IDBancaNominativo As Integer
        Dim dt_DataDoc As Date
        Dim dblTotDoc As Decimal
        Dim strCliFor As String
        Dim strAcconto As Boolean
        Dim strNoteRataCh As String
        Dim strTipoPagamentoFattPA As String
        Dim dataScadPagamento As Date?
        Dim data_scadPagamento As Date?
        Dim data_VersAssegno As Date?

        Dim bitEntrata As Boolean
        Dim bitUscita As Boolean

        Dim int_IDCliente As Integer       'IDCliente
        ' Convert.ToInt32 throws on an empty or non-numeric customer ID. Nothing has been written
        ' at that point.
        int_IDCliente = Convert.ToInt32(txtIDAnagrafica.Text)
        ' Here strNumeroDoc holds only the additional letter from cmbNr2, not the document number.
        strNumeroDoc = Trim(cmbNr2.Text)

        Dim intTipoContatto As Integer      'tipo di contatto che viene inserito nella prima nota contabile
        If VerificaLunghezzaNulla.Len2(txtTipoContatto.Text) = 0 Then
            intTipoContatto = 0
        Else
            ' An empty contact type becomes 0. Otherwise the text is converted implicitly to
            ' Integer.
            intTipoContatto = txtTipoContatto.Text        '2 = fornitore, 3 = Fornitori + Clienteù
        End If

        Dim i As Integer
        ' The loop covers every grid row, so a document with no rates writes nothing. Only the
        ' owner refresh at the end runs.
        For i = 0 To dgRatePagamenti.RowCount - 1
            int_IDModPag = Convert.ToInt32(dgRatePagamenti.Item("dgIDModPagamento", i).Value)
            dblImportoPagamento = dgRatePagamenti.Item("dgImportoRata", i).Value

            strTipoPagamento = Convert.ToString(dgRatePagamenti.Item("dgDescrizionePagamento", i).Value)

            bitSaldato = dgRatePagamenti.Item("dgSaldato", i).Value
            bitEntrata = dgRatePagamenti.Item("dgEntrata", i).Value
            bitUscita = dgRatePagamenti.Item("dgUscita", i).Value
            ' This overwrites the form-level intTipoDocumento with each row's value. After the
            ' loop the field holds the type of the last row, and later code that reads the field
            ' sees that value.
            intTipoDocumento = dgRatePagamenti.Item("dgTipoDocumento", i).Value

            ' The credit type (for example "Banca") is stored as the accounting causale. The same
            ' variable is later passed to both the payment insert and the first-note entry.
            strCausaleContab = dgRatePagamenti.Item("dgAccreditoInConto", i).Value

            IntTipoDestinaz = dgRatePagamenti.Item("dgTipoConto", i).Value
            varNormaleGarantito = dgRatePagamenti.Item("dgBloccato", i).Value

            dblImportoSaldatoDoc = dgRatePagamenti.Item("dgImportoSaldato", i).Value

            dblImportoResiduo = dgRatePagamenti.Item("dgImportoResiduo", i).Value

            int_IDBancaNominativo = dgRatePagamenti.Item("dgIDBancaNominativo", i).Value
            int_IDBancaAzienda = dgRatePagamenti.Item("dgIDBancaAzienda", i).Value
            If Not IsDBNull(dgRatePagamenti.Item("dgDescrBancaAzienda", i).Value) Then
                strCoordinateBanc = dgRatePagamenti.Item("dgDescrBancaAzienda", i).Value
            Else
                strCoordinateBanc = ""
            End If

            If Not IsDBNull(dgRatePagamenti.Item("dgDescrbancaNominativo", i).Value) Then
                strNomeCliente = dgRatePagamenti.Item("dgDescrbancaNominativo", i).Value
            Else
                strNomeCliente = ""
            End If

            ' The residual read from the grid is discarded and recomputed as the rate amount minus
            ' the amount settled. A rate of 300 with 120 settled stores 180, and a fully settled
            ' rate stores 0.
            dblImportoResiduo = dblImportoPagamento - dblImportoSaldatoDoc

            ' The full reference is number, then series, then letter, the same order used for the
            ' description in ApriFormGestPagamento.
            strEstremiDoc = Trim(txtNumDoc.Text) & Trim(txtNumerazAnno.Text) & strNumeroDoc         'Numero documento comprensivo di serie
            dt_DataDoc = DataDoc.Value.Date
            ' The document total is the same for every row. It comes from the payment total box
            ' and throws on non-numeric text.
            dblTotDoc = Convert.ToDecimal(txtTotImportoPagamento.Text)
            strCliFor = Trim(txtNomInModifica.Text)
            strAcconto = dgRatePagamenti.Item("dgAcconto", i).Value
            If dgRatePagamenti.Item("dgNote", i).Value IsNot Nothing AndAlso Not IsDBNull(dgRatePagamenti.Item("dgNote", i).Value) Then
                strNoteRataCh = dgRatePagamenti.Item("dgNote", i).Value
            Else
                strNoteRataCh = ""                                   'note sulla rata
            End If

            If Not IsDBNull(dgRatePagamenti.Item("dgTipoPagamento", i).Value) Then
                strTipoPagamentoFattPA = dgRatePagamenti.Item("dgTipoPagamento", i).Value
            Else
                strTipoPagamentoFattPA = "Non definito"             'consentito in gestione documenti ma deve risultare errore nella fattura elettronica
            End If

            ' bitRiba is always False in this method. Both the payment insert and the first-note
            ' entry receive it that way.
            Dim bitRiba As Boolean = False

            Dim fatturaAssegnoIncassato As Boolean = False
            If Not IsDBNull(dgRatePagamenti.Item("ColAssegnoIncassato", i).Value) Then
                fatturaAssegnoIncassato = dgRatePagamenti.Item("ColAssegnoIncassato", i).Value
            Else
                fatturaAssegnoIncassato = False
            End If

            dataScadPagamento = Mod_SqlDataHelper.ToNullableDate(dgRatePagamenti.Item("dgDataRata", i).Value)
            data_scadPagamento = Mod_SqlDataHelper.ToNullableDate(dgRatePagamenti.Item("dgDataPagamento", i).Value)
            data_VersAssegno = Mod_SqlDataHelper.ToNullableDate(dgRatePagamenti.Item("ColDataVersAssegni", i).Value)

            Dim fatturaRibaEmessa As Boolean = False
            If Not IsDBNull(dgRatePagamenti.Item("colRibaEmessa", i).Value) Then
                fatturaRibaEmessa = dgRatePagamenti.Item("colRibaEmessa", i).Value
            Else
                fatturaRibaEmessa = False
            End If

            ' Any row without the entrata flag is treated as an outgoing payment, even when
            ' dgUscita is also False. Such a row gets the "Pagamento - " prefix.
            If bitEntrata = True Then
                strEntrata = "Entrata"
                strPrefissoCausale = "Incasso - "
            Else
                strEntrata = "Uscita"
                strPrefissoCausale = "Pagamento - "
            End If

            SQL_RegistraPagamenti(int_IDModPag, strTipoPagamento, dataScadPagamento, dblImportoPagamento, bitSaldato, bitEntrata, bitUscita, intTipoDocumento, strDescrizioneDocumento, intIDDoc, strEstremiDoc, dt_DataDoc, dblTotDoc, int_IDCliente, strCliFor, strCausaleContab, data_scadPagamento, dblImportoResiduo, dblImportoSaldatoDoc, IntTipoDestinaz, varNormaleGarantito, int_IDBancaAzienda, int_IDBancaNominativo, strCoordinateBanc, strNomeCliente, intTipoContatto, strAcconto, strNoteRataCh, strTipoPagamentoFattPA, bitRiba, data_VersAssegno, fatturaAssegnoIncassato, fatturaRibaEmessa)

            Dim intIDModPag_ As Integer
            ' The ID is read right after the insert so that the first-note entry below can be
            ' linked to the payment just written. Moving this call after another insert would link
            ' the wrong record.
            intIDModPag_ = SQL_UltimoIDPagamRegistrato(intTipoDocumento, intIDDoc)
            If bitSaldato = True Then
                Dim intProvvAgente As Integer = 0
                Dim dbl_TotImportoProvvigione As Decimal = 0
                Dim dbl_ImportoPagProvvigione As Decimal = 0
                Dim strCausaleContabile As String
                ' The date in the causale text is the document date, not the payment date. The
                ' payment date is used only for the entry itself and its accounting year.
                Dim strDataSaldato As String = Mod_SqlDataHelper.DataPerDescrizione(dt_DataDoc)

                If strAcconto = True Then
                    ' Deposit rates get " Acconto " between the prefix and the document name. An
                    ' incoming deposit on an invoice reads "Incasso -  Acconto Fattura N° …", with
                    ' a double space caused by the prefix's trailing space.
                    strCausaleContabile = strPrefissoCausale & " Acconto " & strNomeDocumento & " N° " & strEstremiDoc & " del " & strDataSaldato
                Else
                    strCausaleContabile = strPrefissoCausale & strNomeDocumento & " N° " & strEstremiDoc & " del " & strDataSaldato
                End If

                ' The accounting year follows the payment date when there is one, and falls back
                ' to the document year otherwise. A rate paid in the year after the document is
                ' therefore booked in that later year.
                Dim intAnnoContabile As Integer = If(data_scadPagamento.HasValue, data_scadPagamento.Value.Year, intAnnoDocumento)

                ' Commission agent, total and payment amount are all passed as 0. The amount
                ' argument is the document payment total, and the settled amount of the rate is
                ' passed separately.
                SQL_RegistraPrimaNOtaContabile(strEntrata, data_scadPagamento, strCausaleContabile, Convert.ToDecimal(txtTotImportoPagamento.Text), strTipoPagamento, intIDUtenteConnesso, int_IDBancaAzienda, strCoordinateBanc, intAnnoContabile, intIDDoc, strCausaleContab, intIDModPag_, intTipoDocumento, int_IDCliente, Trim(txtNomInModifica.Text), IntTipoDestinaz, dblImportoSaldatoDoc, strTipoPagamentoFattPA, strNoteRataCh, intProvvAgente, dbl_TotImportoProvvigione, dbl_ImportoPagProvvigione, bitRiba)
            End If
        Next

        ' A riepilogo form that owns this one is re-filtered after all rows are written. This
        ' happens only when such a form is open and is the direct owner.
        If VerificaFormAperto("Form_RiepilogoSaldo") AndAlso TypeOf Me.Owner Is Form_RiepilogoSaldo Then CType(Me.Owner, Form_RiepilogoSaldo).filtra()

    End Sub
    ''' <summary>
    ''' Registration order is: check the contact, check the payment types, validate the number,
    ''' optionally check stock and plates, then insert or update. Any failed check returns before
    ''' anything is saved.
    ''' </summary>
    Private Sub btnRegistra_Click(sender As Object, e As EventArgs) Handles btnRegistra.Click
        If VerificaInserimentoNominativo() = True Then
            If TipologiaPagamenti_Inserita() = True Then
                Dim IdDoc As Integer
                ' An empty document ID means 0. ModificaDoc receives that value only when Registra
                ' is False.
                If VerificaLunghezzaNulla.Len2(txtIDDoc.Text) = 0 Then
                    IdDoc = 0
                Else
                    IdDoc = Convert.ToInt32(txtIDDoc.Text)
                End If

                ' A blank number or exactly "0" is rejected. Values such as "00" pass this check.
                If VerificaLunghezzaNulla.Len2(txtNumDoc.Text) = 0 Or txtNumDoc.Text = "0" Then
                    MessageBoxAutoClose.Show("Numero documento non corretto!", "Errore")
                    txtNumDoc.Focus()
                    Exit Sub
                End If

                ' The stock and plate checks run only when the AvvisaQtaInferiore parameter is on.
                ' ConsentiInserimento also returns False after its own error message, so an
                ' exception there leads to this cancellation message as well.
                If cl.sqlScalar_bit("SELECT AvvisaQtaInferiore FROM TAB_PARAMETRI") = True Then
                    If ConsentiInserimento() = True Then                                       'se tutto è ok inserisco, se è attiva l'opzione controllo magazzino, verifico le giacenze
                        If Registra = True Then
                            RegistraNuovoDoc()
                        Else
                            ModificaDoc(IdDoc)
                        End If
                    Else
                        MessageBoxAutoClose.Show("Inserimento annullato." & vbNewLine & "Eliminare gli articoli sottoscorta dal documento.", "attenzione")
                        Exit Sub
                    End If
                Else
                    If Registra = True Then
                        RegistraNuovoDoc()
                    Else
                        ModificaDoc(IdDoc)
                    End If
                End If

                ' The open-items list is refreshed with the form-level intIDCliente, not the ID
                ' typed in txtIDAnagrafica. This runs after both new and edited saves.
                FiltraPartiteAperte(intIDCliente, True)
                ' The main panel's list of open documents is refreshed only when that panel owns
                ' this form.
                If Me.Owner.Name = "PannelloPrincipale" Then
                    CType(Me.Owner, ObveVik.PannelloPrincipale).RiepilogoDocAperti()
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' This method returns True only when an edited document's number clashes. For a new document
    ''' it never returns True. A clash there is resolved silently by assigning a fresh number and
    ''' resetting the date.
    ''' </summary>
    Public Function VerificaEsistNumDoc() As Boolean
        Dim IdDoc As Integer
        Dim strNumer As String
        Dim VerificaRitornoDoc As Boolean
        Dim strEstremiDoc As String
        Dim strNumerazAnno As String

        If VerificaLunghezzaNulla.Len2(txtIDDoc.Text) = 0 Then
            IdDoc = 0
        Else
            IdDoc = Convert.ToInt32(txtIDDoc.Text)
        End If

        If VerificaLunghezzaNulla.Len2(cmbNr2.Text) = 0 Then
            ' An empty letter becomes Nothing. Trim turns it back into an empty string when the
            ' full reference is built, so for number 12 and series "/X" the reference is "12/X".
            strNumer = Nothing
        Else
            strNumer = Trim(cmbNr2.Text)
        End If

        strNumerazAnno = Trim(txtNumerazAnno.Text)
        strEstremiDoc = Trim(txtNumDoc.Text) & strNumerazAnno & Trim(strNumer)       'Numero documento comprensivo di serie
        If Registra = True Then

            '-----------------------------------VERIFICA SE IL NUMERO E' GIA STATO UTILIZZATO
            If _VerificaNumerazioneEsistente(strEstremiDoc, 0, intTipoDocumento, True, intAnnoDocumento) > 0 Then       'NUOVO DOCUMENTO

                ' On a clash, the new document takes the current date and that date's year. The
                ' next free number for that year and letter then comes from SQL_NuovoNumeroDoc.
                DataDocumento = DataNow.Date
                DataDoc.Text = DataDocumento
                intAnnoDocumento = DataDocumento.Year

                txtNumDoc.Text = SQL_NuovoNumeroDoc(intAnnoDocumento, strNumer, intTipoDocumento)
                ' The series is rebuilt as a slash followed by the document year, so it matches
                ' the year the new number was taken from.
                txtNumerazAnno.Text = Trim("/" & intAnnoDocumento)

                VerificaRitornoDoc = False
            End If
        Else                'se sei in modifica
            ' In edit mode the document's own ID and False are passed instead of 0 and True. A
            ' positive count blocks the save and puts focus on the number.
            If _VerificaNumerazioneEsistente(strEstremiDoc, IdDoc, intTipoDocumento, False, intAnnoDocumento) > 0 Then
                MessageBoxAutoClose.Show("Il Numero Documento " & Trim(txtNumDoc.Text) & Trim(txtNumerazAnno.Text) & Trim(cmbNr2.Text) & " è già esistente!" & vbNewLine & vbNewLine & "È necessario assegnare un altro numero" & vbNewLine, "attenzione")
                txtNumDoc.Focus()
                VerificaRitornoDoc = True
            Else
                VerificaRitornoDoc = False
            End If
        End If

        Return VerificaRitornoDoc
    End Function

    Public Function VerificaInserimentoTarghe() As Boolean
    End Function

    Public InserisciOk As Integer

    ''' <summary>
    ''' This check shares the form field InserisciOk with the list dialogs. The field is reset to 0
    ''' before each dialog, and a 0 found afterwards means the user cancelled; only a change to the
    ''' field while the dialog is open lets the check go on.
    ''' </summary>
    Public Function ConsentiInserimento() As Boolean
        Try
            Me.Cursor = Cursors.WaitCursor
            InserisciOk = 0

            ' Every other document type skips both checks and is accepted at once, with
            ' InserisciOk set to -1.
            If intTipoDocumento <> 1 AndAlso intTipoDocumento <> 2 AndAlso intTipoDocumento <> 5 Then     'il controllo vale per Fattura, corrispettivo e fattura Proforma
                InserisciOk = -1
                Return True
            End If

            Dim colArticoliSottoscorta As New Collection
            Dim colTargheMancanti As New Collection
            ' The plate check is on only when the config checkbox is set. It also needs a ColTarga
            ' column; if that column is missing, the exception below is caught and registration is
            ' refused.
            Dim bitControlloTarga As Boolean = Mod_CreaFileConfig._VisStatoCheckBox("chkAvvisaSeTargaNonInserita", "")

            If bitControlloTarga AndAlso Not dgDettagli.Columns.Contains("ColTarga") Then
                Throw New InvalidOperationException("Il controllo targa è attivo, ma nella griglia non esiste la colonna ColTarga.")
            End If

            ' The template new row is skipped. All values are read through the helpers, so empty
            ' cells become zero, empty text or Nothing instead of failing.
            For Each dgrow As DataGridViewRow In dgDettagli.Rows
                If dgrow IsNot Nothing AndAlso Not dgrow.IsNewRow Then
                    Dim intIDArticoloRiga As Integer = CInt(Mod_SqlDataHelper.DbDecimal(dgrow.Cells(nCol_IDarticolo).Value))
                    Dim decQuantitaRiga As Decimal = Mod_SqlDataHelper.DbDecimal(dgrow.Cells(nCol_Quantità).Value)
                    Dim intIDMagazzinoRiga As Integer = CInt(Mod_SqlDataHelper.DbDecimal(dgrow.Cells("colIDMagazzino").Value))
                    Dim strDescrizioneRiga As String = Mod_SqlDataHelper.SafeText(dgrow.Cells(nCol_Descrizione).Value)
                    Dim intIDTipologiaRiga As Integer = CInt(Mod_SqlDataHelper.DbDecimal(dgrow.Cells(ncol_IDTipologiaArt).Value))
                    Dim strTagliaRiga As String = Mod_SqlDataHelper.SafeText(dgrow.Cells(ncol_Taglia).Value)
                    Dim strColoreRiga As String = Mod_SqlDataHelper.SafeText(dgrow.Cells(ncol_Colore).Value)
                    Dim strSerialeLottoRiga As String = Mod_SqlDataHelper.SafeText(dgrow.Cells(ncol_SerialeLotto).Value)
                    Dim dataScadLottoRiga As Date? = Mod_SqlDataHelper.ToNullableDate(dgrow.Cells(ncol_DataScadLotto).Value)
                    Dim dataProdLottoRiga As Date? = Mod_SqlDataHelper.ToNullableDate(dgrow.Cells(nCol_DataProdLotto).Value)
                    Dim intIdFornRifRiga As Integer = CInt(Mod_SqlDataHelper.DbDecimal(dgrow.Cells(ncol_IdFornRif).Value))

                    'verifica se la quantità inserita è maggiore di quella in stock
                    If Mod_SqlDataHelper.DbBoolean(dgrow.Cells(nCol_ScaricaMagazzino).Value) AndAlso intIDArticoloRiga <> 0 AndAlso decQuantitaRiga > 0 Then
                        Dim decGiacenza As Decimal = Mod_SqlDataHelper.DbDecimal(SQL_RicavaGiacenzaArticoloPerTipologiaArt(intIDArticoloRiga, intIDMagazzinoRiga, intIDTipologiaRiga, strTagliaRiga, strColoreRiga, strSerialeLottoRiga, dataScadLottoRiga, dataProdLottoRiga, intIdFornRifRiga, intIDDocumento))
                        If decQuantitaRiga > decGiacenza Then
                            colArticoliSottoscorta.Add(strDescrizioneRiga & " - Qtà inserita: " & FormatNumber(decQuantitaRiga, SQL_intNumDecQta()) & " - Giacenza disponibile: " & FormatNumber(decGiacenza, SQL_intNumDecQta()))
                        End If
                    End If

                    ' Missing plates are collected only for new documents and only for rows with
                    ' an article. Edits never raise this warning.
                    If Registra = True Then
                        If bitControlloTarga AndAlso intIDArticoloRiga <> 0 AndAlso VerificaLunghezzaNulla.Len2(Mod_SqlDataHelper.SafeText(dgrow.Cells("ColTarga").Value).Trim) = 0 Then
                            colTargheMancanti.Add("Targa non inserita per l'articolo: " & strDescrizioneRiga)
                        End If
                    End If
                End If
            Next

            ' The stock warning is shown before the plate warning. Cancelling the first one
            ' returns False without showing the second.
            If colArticoliSottoscorta.Count > 0 Then
                InserisciOk = 0
                Using fMsg As New frmMsgListaArticoli
                    fMsg.Owner = Me
                    fMsg._nomeFormPadre = Me.Name
                    fMsg.strTipoLista.Text = "I seguenti articoli hanno una giacenza inferiore a quella inserita:"
                    fMsg.lblMsgConferma.Visible = True
                    fMsg.lblMsgConferma.Text = "Cliccare su Continua per proseguire" & vbNewLine & "oppure cliccare su Chiudi per annullare."
                    fMsg._collectionElementi = colArticoliSottoscorta
                    fMsg.ShowDialog()
                End Using
                If InserisciOk = 0 Then
                    Return False
                End If
            End If

            ' The plate list is shown only when the check is enabled and at least one row lacks a
            ' plate. Its outcome is read from InserisciOk in the same way as the stock list.
            If bitControlloTarga AndAlso colTargheMancanti.Count > 0 Then
                InserisciOk = 0
                Using fMsg As New frmMsgListaArticoli
                    fMsg.Owner = Me
                    fMsg._nomeFormPadre = Me.Name
                    fMsg.strTipoLista.Text = "Non è stata specificata la targa per i seguenti articoli:"
                    fMsg.lblMsgConferma.Visible = True
                    fMsg.lblMsgConferma.Text = "Cliccare su Continua per proseguire" & vbNewLine & "oppure cliccare su Chiudi per annullare."
                    fMsg._collectionElementi = colTargheMancanti
                    fMsg.ShowDialog()
                End Using
                If InserisciOk = 0 Then
                    Return False
                End If
            End If

            ' Reaching this point means every list was confirmed or empty. InserisciOk ends at -1
            ' and the caller may save.
            InserisciOk = -1
            Return True
        Catch ex As Exception
            MessageBox.Show(
            "Si è verificato un errore durante il controllo del documento prima della registrazione." & Environment.NewLine & Environment.NewLine &
            "Dettaglio tecnico: " & ex.Message,
            "Evralix",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error)
            Return False
        Finally
            ' The wait cursor is restored on every exit, including the early return for other
            ' document types and the error path.
            Me.Cursor = Cursors.Default
        End Try
    End Function
End Class
