' Keeps the invoice form's derived figures and its duplicate-invoice check in step with what the
' user has entered. Document totals are summed from the detail grid into the total boxes. Net to
' pay then subtracts the withholding amount, and the routine ends by recalculating the payment
' balance. The credit-note balance compares the instalment total box with the rows of the
' credit-note payment grid. The duplicate check for a supplier invoice queries the database
' directly when bitModalitàWeb is False, and otherwise counts matches through myServiceEvraLix,
' and each routine reports its own errors in a message box instead of raising them.
Imports System.Data.SqlClient


Partial Public Class Form_RegFatture
    Inherits System.Windows.Forms.Form


    '*********************************************************************************************************
    '*                        Calcolo totale importo rate del documento
    '*********************************************************************************************************
    Public Sub RicalcoloSaldoPagamentiNC()
        Try
            ' Se non ci sono pagamenti registrati, non serve ricalcolare nulla
            If dbPagNotaAccredito.Rows.Count = 0 Then
                ' With no payment rows the balance label is left holding whatever value it already
                ' had; it is not cleared.
                Return
            End If

            Dim dcmTotaleRateCalc As Decimal = 0D
            ' The document total is read back from the formatted text box, so it is whatever was
            ' last written there.
            Dim dcmTotImportoDoc As Decimal = DbDecimal(txtTotImportoRate.Text)

            For Each riga As System.Windows.Forms.DataGridViewRow In dbPagNotaAccredito.Rows
                ' Salta sempre la riga di "nuova aggiunta"
                If riga Is Nothing OrElse riga.IsNewRow Then Continue For

                ' Cells are looked up here by column name, unlike CalcoloTotali, which reads cells
                ' by position.
                Dim importoRata As Decimal = DbDecimal(GetGridCellValue(riga, "ColNC_ImportoRata"))

                ' Balance equals the document total minus this sum; for example, a total of 1000
                ' with instalments of 400 and 350 leaves 250.
                dcmTotaleRateCalc += importoRata
            Next

            ' Aggiorna il saldo da pagare della nota di accredito
            lblREsiduoDare.Text = Format(dcmTotImportoDoc - dcmTotaleRateCalc, RicavaFormattazioneNumeri(SQL_intNumDecTotDoc(), _TipoValuta()))
        Catch ex As Exception
            MessageBox.Show("Errore durante il ricalcolo del saldo della nota di accredito." & vbCrLf &
                "Dettaglio errore: " & ex.Message,
                "Errore pagamenti", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    '*********************************************************************************************************
    '*                               Calcolo totali importi e imponibili
    '*********************************************************************************************************
    Public Sub CalcoloTotali()
        Try
            Dim dcmTotIva As Decimal = 0
            Dim dcmTotImp As Decimal = 0
            Dim dcmTotIvato As Decimal = 0
            Dim dcmNetto As Decimal = 0
            Dim dcmAcconto As Decimal

            ' Cicla la lista dei componenti e calcola gli importi
            For Each riga As DataGridViewRow In dgDettagli.Rows
                If riga Is Nothing OrElse riga.IsNewRow Then
                    Continue For
                End If

                ' Column 7 is summed as taxable amount and column 8 as VAT, by position, so
                ' reordering the grid columns changes what is totalled.
                dcmTotImp += DbDecimal(riga.Cells(7).Value)
                dcmTotIva += DbDecimal(riga.Cells(8).Value)
            Next

            dcmTotIvato = dcmTotImp + dcmTotIva

            ' Assegna i totali a schermo
            txtTotImponibile.Text = FormatNumber(dcmTotImp, SQL_intNumDecTotDoc())
            txtTotIVA.Text = FormatNumber(dcmTotIva, SQL_intNumDecTotDoc())
            txtTotIvato.Text = FormatNumber(dcmTotIvato, SQL_intNumDecTotDoc())

            ' Calcola il netto a pagare
            dcmAcconto = DbDecimal(txtRitAccontoSuImp.Text)
            ' For example, 1000 taxable plus 220 VAT, minus 200 in the withholding box, gives 1020
            ' to pay.
            dcmNetto = dcmTotIvato - dcmAcconto
            txtNettoAPagare.Text = FormatNumber(dcmNetto, SQL_intNumDecTotDoc())

            ' Ricalcola la ritenuta d'acconto, se presente
            If opzRitenutaAcconto.Checked = True Then
                ' The net figure above already used the withholding box as it stood before this
                ' call.
                CalcolaRitAcconto(CSng(dcmTotImp), CSng(dcmTotIvato))
            End If

            ' Il ricalcolo dei totali influenza anche il residuo da pagare
            RicalcolaSaldoPagamenti()
        Catch ex As Exception
            MessageBox.Show("Errore durante il calcolo dei totali." & vbCrLf &
                "Dettaglio errore: " & ex.Message,
                "Errore totali", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    '*********************************************************************************************************
    '*                                 Verifica codice fattura in NumerDoc
    '*********************************************************************************************************
    Public Function SQL_VerifEsistFatturaFornitore(ByVal VisMsgBox As Boolean) As Boolean
        ' Returns True when a matching invoice already exists, after focusing the number box and
        ' warning only if VisMsgBox is set. It returns False when there is no match, when no date
        ' is set, or after an error.
        Try
            Dim idDoc As Integer = DbInteger(txtIDFattura.Text)
            Dim idFornitore As Integer = DbInteger(txtIDFornitore.Text)
            Dim numFattFornitore As String = txtNumFatt.Text.Trim.Replace("'", "''")
            Dim dataFattFornitore As Date? = ToNullableDate(dteDataFattura.Value)

            ' Without a date no duplicate can be determined, so the check passes.
            If Not dataFattFornitore.HasValue Then
                Return False
            End If

            If bitModalitàWeb = False Then
                Dim strAnd As String = ""
                ' When editing a saved document (non-zero ID), that document is excluded so it
                ' does not match itself.
                If idDoc <> 0 Then
                    strAnd = $" AND IDDocumento <> {idDoc}"
                End If

                ' The date is matched as the range from that day up to the next day, so stored
                ' values carrying a time of day still match.
                Dim strSQL2 As String =
                    "SELECT COUNT(*) FROM TabDocumenti " &
                    "WHERE NumFattFornitore = @NumFattFornitore " &
                    $"AND DataFattFornitore >= {SqlDateLiteral(dataFattFornitore.Value.Date)} " &
                    $"AND DataFattFornitore < {SqlDateLiteral(dataFattFornitore.Value.Date.AddDays(1))} " &
                    $"AND IDAnagrafica = {idFornitore} " &
                    $"AND TipoDocumento = {intTipoDocumento} " &
                    strAnd

                Dim return2 As Integer = 0
                Using sqlConn2 As New SqlConnection(strConnServer())
                    Using sqlCmd2 As New SqlCommand(strSQL2, sqlConn2)
                        ' Here the number is bound as a parameter from the trimmed text; the
                        ' quote-doubled copy in numFattFornitore is used only by the web query.
                        sqlCmd2.Parameters.AddWithValue("@NumFattFornitore", txtNumFatt.Text.Trim)
                        sqlConn2.Open()
                        return2 = DbInteger(sqlCmd2.ExecuteScalar())
                    End Using
                End Using

                If return2 > 0 Then
                    If VisMsgBox = True Then
                        MessageBox.Show("La Fattura N° " & txtNumFatt.Text.Trim & " Data: " & dataFattFornitore.Value.ToString("dd/MM/yyyy") & " del Fornitore: " & txtNomInModifica.Text.Trim & " già risulta registrata!" & vbCrLf & vbCrLf &
                            "È necessario assegnare un altro numero",
                            "ATTENZIONE", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                    txtNumFatt.Focus()
                    Return True
                End If

                Return False
            End If
            ' fine DOC in modalità OFFLINE

            Dim intAnno As Integer = dataFattFornitore.Value.Year

            '******************** DOC in modalità WEB ********************
            Dim strAnd3 As String = ""
            ' In web mode the current document is excluded by its number and year rather than its
            ' ID, with the year taken from the supplier invoice date.
            If idDoc <> 0 Then
                strAnd3 = $" AND NOT (NumeroDocumento = {DbInteger(txtNumDoc.Text)} " &
                          $"AND AnnoDocumento = {intAnno})"
            End If

            Dim strData As String = dataFattFornitore.Value.ToString("dd/MM/yyyy")
            ' The number is embedded as a literal, which is why its quotes were doubled earlier,
            ' and the date is formatted by the helper for this table.
            Dim strSQL3 As String = "SELECT COUNT(*) FROM TabNumerazioneDoc " &
                $"WHERE NumFattFornitore = '{numFattFornitore}' " &
                $"AND DataFattFornitore = '{FormattaDataSqlAruba(CDate(strData), "TabNumerazioneDoc")}' " &
                $"AND IDAnagrafica = {idFornitore} " &
                $"AND TipoDocumento = {intTipoDocumento} " & strAnd3
            Dim strIdDoc3 As Integer = myServiceEvraLix._sqlScalar_int(strSQL3)
            If strIdDoc3 > 0 Then
                If VisMsgBox = True Then
                    MessageBox.Show("La Fattura N° " & txtNumFatt.Text.Trim & " Data: " & dataFattFornitore.Value.ToString("dd/MM/yyyy") & " del Fornitore: " & txtNomInModifica.Text.Trim & " già risulta registrata!" & vbCrLf & vbCrLf &
                        "È necessario assegnare un altro numero",
                        "ATTENZIONE", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                txtNumFatt.Focus()
                Return True
            End If

            Return False
        Catch ex As Exception
            ' An error makes the function return False, so the caller treats the invoice as not
            ' already registered.
            MessageBox.Show("Errore durante la verifica dell'esistenza della fattura fornitore." & vbCrLf &
                "Dettaglio errore: " & ex.Message,
                "Errore verifica fattura", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

End Class
