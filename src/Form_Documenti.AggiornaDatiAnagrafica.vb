Partial Public Class Form_Documenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs for every cell the grid paints. It marks missing serial or lot values and adds a
    ''' leading zero to decimals typed with a bare comma. Any exception is caught and dropped, so a
    ''' failure only leaves that cell unformatted. For example, a DBNull in the ncol_IDTipologiaArt
    ''' cell cannot be assigned to an Integer, so the rest of the method is skipped for that row.
    ''' </summary>
    Private Sub dgDettagli_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dgDettagli.CellFormatting
        Try
            Dim DataGridView1 As DataGridView = dgDettagli
            ' Declare and initialize necessary variables
            Dim colonna As Integer = e.RowIndex
            Dim riga As Integer = e.ColumnIndex
            ' A negative row index is the column header row, which only gets FormattingApplied set
            ' in the Else branch.
            If colonna >= 0 Then
                Dim currentRow As DataGridViewRow = DataGridView1.Rows(colonna)
                ' The article type is read from the ncol_IDTipologiaArt column of the row being
                ' painted. Type 3 gets the serial-number check and type 2 gets the lot-number
                ' check; any other type gets neither.
                Dim intIDTipologia As Integer = DataGridView1.Item(ncol_IDTipologiaArt, colonna).Value
                Dim NomeColonna = dgDettagli.Columns(riga).Name
                ' Importo is greyed on every formatting pass for each data row, whatever column is
                ' being painted.
                DataGridView1.Rows(colonna).Cells("Importo").Style.BackColor = Color.Gainsboro
                If intIDTipologia = 3 Then
                    ' Check if the column is "SerialeLotto" and perform specific actions
                    If NomeColonna = "SerialeLotto" Then
                        If IsDBNull(DataGridView1("SerialeLotto", colonna).Value) OrElse Len2(DataGridView1("SerialeLotto", colonna).Value) = 0 Then
                            ' Check if the value is empty or an empty string
                            DataGridView1("SerialeLotto", colonna).Value = "Seriale mancante"
                            ' Change the text color to red
                            DataGridView1.Rows(colonna).Cells("SerialeLotto").Style.ForeColor = Color.Red
                            DataGridView1.Rows(colonna).Cells("SerialeLotto").Style.BackColor = Color.LightYellow
                        Else
                            ' Later passes find the placeholder as a non-empty value and land
                            ' here. A real value such as "ABC123" is drawn in black, while the
                            ' placeholder itself stays red; both keep the yellow background.
                            If DataGridView1("SerialeLotto", colonna).Value <> "Seriale mancante" Then
                                DataGridView1.Rows(colonna).Cells("SerialeLotto").Style.ForeColor = Color.Black
                                DataGridView1.Rows(colonna).Cells("SerialeLotto").Style.BackColor = Color.LightYellow
                            Else
                                If DataGridView1("SerialeLotto", colonna).Value = "Seriale mancante" Then
                                    DataGridView1.Rows(colonna).Cells("SerialeLotto").Style.ForeColor = Color.Red
                                    DataGridView1.Rows(colonna).Cells("SerialeLotto").Style.BackColor = Color.LightYellow
                                End If
                            End If
                        End If
                    End If
                ElseIf intIDTipologia = 2 Then
                    ' Same scheme as type 3, but with the placeholder "Lotto mancante". A type 2
                    ' row therefore never shows the serial placeholder and a type 3 row never
                    ' shows the lot placeholder.
                    If NomeColonna = "SerialeLotto" Then
                        If IsDBNull(DataGridView1("SerialeLotto", colonna).Value) OrElse Len2(DataGridView1("SerialeLotto", colonna).Value) = 0 Then
                            DataGridView1("SerialeLotto", colonna).Value = "Lotto mancante"
                            DataGridView1.Rows(colonna).Cells("SerialeLotto").Style.ForeColor = Color.Red
                            DataGridView1.Rows(colonna).Cells("SerialeLotto").Style.BackColor = Color.LightYellow
                        Else
                            If DataGridView1("SerialeLotto", colonna).Value <> "Lotto mancante" Then
                                DataGridView1.Rows(colonna).Cells("SerialeLotto").Style.ForeColor = Color.Black
                                DataGridView1.Rows(colonna).Cells("SerialeLotto").Style.BackColor = Color.LightYellow
                            Else
                                If DataGridView1("SerialeLotto", colonna).Value = "Lotto mancante" Then
                                    DataGridView1.Rows(colonna).Cells("SerialeLotto").Style.ForeColor = Color.Red
                                    DataGridView1.Rows(colonna).Cells("SerialeLotto").Style.BackColor = Color.LightYellow
                                End If
                            End If
                        End If
                    End If
                End If
                ' Check if the column is "Quantità" and perform specific formatting
                If NomeColonna = "Quantità" Then
                    ' A value that starts with a comma, such as ",5", is run through FormatNumber,
                    ' which returns it with a leading digit (for example "0,50" under a
                    ' comma-decimal culture with two decimals). Values that already have a leading
                    ' digit are left unchanged.
                    If Convert.ToString(DataGridView1(nCol_Quantità, colonna).Value).ToString().StartsWith(",") Then
                        DataGridView1(nCol_Quantità, colonna).Value = FormatNumber(DataGridView1("Quantità", colonna).Value) ' adds a zero if the number starts with a coma
                    End If
                End If
                ' Check if the column is "Sconto1" and perform specific formatting
                If NomeColonna = "Sconto1" Then
                    If Convert.ToString(DataGridView1(nCol_Sconto1, colonna).Value).ToString.StartsWith(",") Then
                        DataGridView1(nCol_Sconto1, colonna).Value = FormatNumber(DataGridView1(nCol_Sconto1, colonna).Value) ' adds a zero if the number starts with a coma
                    End If
                End If
                ' Check if the column is "Sconto2" and perform specific formatting
                If NomeColonna = "Sconto2" Then
                    If Convert.ToString(DataGridView1(nCol_Sconto2, colonna).Value).ToString.StartsWith(",") Then
                        DataGridView1(nCol_Sconto2, colonna).Value = FormatNumber(DataGridView1(nCol_Sconto2, colonna).Value) ' adds a zero if the number starts with a coma
                    End If
                End If
                ' Check if the column is "Sconto3" and perform specific formatting
                If NomeColonna = "Sconto3" Then
                    If Convert.ToString(DataGridView1(nCol_Sconto3, colonna).Value).ToString.StartsWith(",") Then
                        DataGridView1(nCol_Sconto3, colonna).Value = FormatNumber(DataGridView1(nCol_Sconto3, colonna).Value) ' adds a zero if the number starts with a coma
                    End If
                End If
                ' Check if the column is "NumColli" and perform specific formatting
                If NomeColonna = "NumColli" Then
                    ' NumColli is only reformatted when the cell is not empty, so empty package
                    ' cells are left blank rather than turned into a number.
                    If Len2(DataGridView1("NumColli", colonna).Value) <> 0 Then
                        If Convert.ToString(DataGridView1(ncol_NumColli, colonna).Value).ToString.StartsWith(",") Then
                            DataGridView1(ncol_NumColli, colonna).Value = FormatNumber(DataGridView1(ncol_NumColli, colonna).Value) ' adds a zero if the number starts with a coma
                        End If
                    End If
                End If

            Else
                ' For the header row nothing is changed, and the event is told formatting is done
                ' so the grid's default formatting is skipped.
                e.FormattingApplied = True
            End If
        Catch ex As Exception
            ' Handles any errors that may occur during formatting
        End Try
    End Sub

    ''' <summary>
    ''' Opens the cost-centre dialog modally and reloads the combo afterwards, so entries added in
    ''' the dialog appear. intElementoSel is zeroed first so a leftover selection from another
    ''' picker is not applied here.
    ''' </summary>
    Private Sub btnCentriDiCosto_Click(sender As Object, e As EventArgs) Handles btnCentriDiCosto.Click
        Try
            intElementoSel = 0
            Dim Dlg As New DlgCentriDiCosto() With {
                .Owner = Me
            }
            Dlg.ShowDialog()
            ' The current text is captured before PopolaCentroDiCosto rebinds the combo, so it can
            ' be put back when the dialog returns no selection.
            Dim strTemp As String = cmbCentriDiCosto.Text
            PopolaCentroDiCosto()
            ' A zero intElementoSel after the dialog means nothing was picked. The saved text is
            ' restored, or the combo is cleared when the saved text was empty.
            If intElementoSel = 0 Or intElementoSel = 0 Then
                If Len2(strTemp) = 0 Then
                    cmbCentriDiCosto.Text = vbNullString
                Else
                    cmbCentriDiCosto.Text = strTemp
                End If
            Else
                ' A non-zero intElementoSel is matched against the ID value member set by
                ' PopolaCentroDiCosto.
                cmbCentriDiCosto.SelectedValue = intElementoSel
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Binds the cost-centre combo to the TabRifCodici rows whose Oggetto is 'CentriCosto', showing
    ''' Descrizione and using ID as the value. Each call replaces the previous data source with a
    ''' fresh query result.
    ''' </summary>
    Sub PopolaCentroDiCosto()
        Dim strSql As String = "SELECT ID, Codice, Descrizione FROM TabRifCodici WHERE Oggetto ='CentriCosto'"
        Dim dsProvenienza As DataSet = cl._DataSet(strSql, "TabRifCodici")
        cmbCentriDiCosto.DataSource = dsProvenienza.Tables.Item("TabRifCodici")
        cmbCentriDiCosto.DisplayMember = "Descrizione"
        cmbCentriDiCosto.ValueMember = "ID"
    End Sub

    ''' <summary>
    ''' Only the text is cleared; the data source bound by PopolaCentroDiCosto stays in place.
    ''' </summary>
    Private Sub lnkcancellaCentriCosto_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkcancellaCentriCosto.LinkClicked
        cmbCentriDiCosto.Text = vbNullString
    End Sub

    ''' <summary>
    ''' Opens the customer or supplier edit form for the registry entry on the document. It then
    ''' either reloads that entry into the form or checks whether it now differs from the saved
    ''' document and shows the update panel.
    ''' </summary>
    Private Sub lnkAggiornaDatiIntestatario_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkApriSkDestinatario.LinkClicked
        ' An empty id or "0" means no registry entry is linked, so the user is warned and nothing
        ' is opened.
        If Len2(txtIDAnagrafica.Text) = 0 Or txtIDAnagrafica.Text = "0" Then
            MessageBoxAutoClose.Show("Selezionare un Nominativo dall'Archivio!", "attenzione")
            Exit Sub
        Else
            Dim strRagSoc As String
            ' intIDDocumento here is loaded from txtIDAnagrafica, so it carries the registry id.
            ' That id is what is passed to the edit form, FiltraDatiCliente and
            ' DatiAnagraficaModificati.
            Dim intIDDocumento As Integer = txtIDAnagrafica.Text
            ' Document types 14 and 4 open the supplier editor; every other type opens the
            ' customer editor.
            If intTipoDocumento = 14 Or intTipoDocumento = 4 Then
                AperturaForm.ModificaFornitoreInDocumento(Me, intIDDocumento)
            Else
                AperturaForm.ModificaClienteInDocumento(Me, intIDDocumento)
            End If


            ' txtNomInModifica is read back after the edit form returns, since that form may have
            ' changed it.
            strRagSoc = Trim(txtNomInModifica.Text)
            If Registra Then
                ' With Registra set and a zero id, only the trimmed name is written back, or the
                ' box is cleared when the name is empty.
                If intIDDocumento = 0 Then
                    If Len2(strRagSoc) = 0 Then
                        txtNomInModifica.Text = vbNullString
                    Else
                        txtNomInModifica.Text = strRagSoc
                    End If
                Else
                    FiltraDatiCliente(intIDDocumento)
                End If
            Else
                ' When Registra is False and the registry now differs from the document, the
                ' update panel is shown and Timer1 started. Otherwise the panel is hidden, the
                ' timer stopped and btnAggiornaDatiAnagrafici shown again.
                If DatiAnagraficaModificati(intIDDocumento) = True Then
                    pan_AggiornaDatiAnagrafici.Visible = True
                    Timer1.Start()
                    btnAggiornaDatiAnagrafici.Visible = False
                Else
                    pan_AggiornaDatiAnagrafici.Visible = False
                    Timer1.Stop()
                    btnAggiornaDatiAnagrafici.Visible = True
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Returns True when the registry entry intIDAnagrafica no longer matches the name, address and
    ''' tax data saved in the document whose id is in txtIDDoc. The PEC and recipient code are
    ''' compared against the form's text boxes instead of the document row.
    ''' </summary>
    Function DatiAnagraficaModificati(intIDAnagrafica As Integer) As Boolean
        Dim intIDDocumento As Integer
        ' An empty txtIDDoc becomes document id 0. That normally matches no TabDocumenti row, so
        ' the document-side values stay Nothing.
        If Len2(txtIDDoc.Text) = 0 Then
            intIDDocumento = 0
        Else
            intIDDocumento = Convert.ToInt32(txtIDDoc.Text)
        End If
        Dim strSql As String

        ' recupera dati dall'anagrafica
        Dim dsAnagrafica As New DataSet
        strSql = "SELECT * FROM ANAGRAFICA WHERE IDAnagrafica = '" & intIDAnagrafica & "'"
        dsAnagrafica = cl._DataSet(strSql, "ANAGRAFICA")
        Dim DescrizioneNominativo_anag As String
        Dim Indirizzo_anag As String
        Dim Città_anag As String
        Dim Provincia_anag As String
        Dim Cap_anag As String
        Dim Nazione_anag As String
        Dim Piva_anag As String
        Dim CodiceFiscale_anag As String
        Dim CodUfficioPA_anag As String
        Dim PEC_anag As String
        Dim IvaSospesa_anag As Boolean
        ' If several rows come back, the last one wins. If none come back, every _anag variable
        ' stays Nothing, which VB string comparison treats as equal to an empty string.
        For i = 0 To dsAnagrafica.Tables(0).Rows.Count - 1
            DescrizioneNominativo_anag = dsAnagrafica.Tables(0).Rows(i).Item("DescrizioneNominativo").ToString
            Indirizzo_anag = dsAnagrafica.Tables(0).Rows(i).Item("Indirizzo").ToString
            Città_anag = dsAnagrafica.Tables(0).Rows(i).Item("Città").ToString
            Provincia_anag = dsAnagrafica.Tables(0).Rows(i).Item("Provincia").ToString
            Cap_anag = dsAnagrafica.Tables(0).Rows(i).Item("Cap").ToString
            Nazione_anag = dsAnagrafica.Tables(0).Rows(i).Item("Nazione").ToString
            Piva_anag = dsAnagrafica.Tables(0).Rows(i).Item("Piva").ToString
            CodiceFiscale_anag = dsAnagrafica.Tables(0).Rows(i).Item("CodiceFiscale").ToString
            CodUfficioPA_anag = dsAnagrafica.Tables(0).Rows(i).Item("CodUfficioPA").ToString
            PEC_anag = dsAnagrafica.Tables(0).Rows(i).Item("PEC").ToString
            ' IvaSospesa is only read for document types 2 and 12, with DBNull treated as False.
            ' For all other types both sides are False, so this field can never report a change.
            If intTipoDocumento = 2 Or intTipoDocumento = 12 Then
                If dsAnagrafica.Tables(0).Rows(i).Item("IvaSospesa") Is DBNull.Value Then
                    IvaSospesa_anag = False
                Else
                    IvaSospesa_anag = dsAnagrafica.Tables(0).Rows(i).Item("IvaSospesa")
                End If
            Else
                IvaSospesa_anag = False
            End If
        Next i

        Dim dsDoc As New DataSet
        dsDoc = cl._DataSet("SELECT * FROM TabDocumenti WHERE IDDocumento = '" & intIDDocumento & "'", "TabDocumenti")
        Dim DescrizioneNominativo_doc As String
        Dim Indirizzo_doc As String
        Dim Città_doc As String
        Dim Provincia_doc As String
        Dim Cap_doc As String
        Dim Nazione_doc As String
        Dim Piva_doc As String
        Dim CodiceFiscale_doc As String
        Dim IvaSospesa_doc As Boolean
        ' The document row is read the same way. Its name comes from RagSociale_Nominativo, while
        ' the registry uses DescrizioneNominativo.
        For i = 0 To dsDoc.Tables(0).Rows.Count - 1
            DescrizioneNominativo_doc = dsDoc.Tables(0).Rows(i).Item("RagSociale_Nominativo").ToString
            Indirizzo_doc = dsDoc.Tables(0).Rows(i).Item("Indirizzo").ToString
            Città_doc = dsDoc.Tables(0).Rows(i).Item("Città").ToString
            Provincia_doc = dsDoc.Tables(0).Rows(i).Item("Provincia").ToString
            Cap_doc = dsDoc.Tables(0).Rows(i).Item("Cap").ToString
            Nazione_doc = dsDoc.Tables(0).Rows(i).Item("Nazione").ToString
            Piva_doc = dsDoc.Tables(0).Rows(i).Item("Piva").ToString
            CodiceFiscale_doc = dsDoc.Tables(0).Rows(i).Item("CodiceFiscale").ToString
            If intTipoDocumento = 2 Or intTipoDocumento = 12 Then
                If dsDoc.Tables(0).Rows(i).Item("IvaSospesa") Is DBNull.Value Then
                    IvaSospesa_doc = False
                Else
                    IvaSospesa_doc = dsDoc.Tables(0).Rows(i).Item("IvaSospesa")
                End If
            Else
                IvaSospesa_doc = False
            End If
        Next

        ' These two values come from the form, trimmed, not from TabDocumenti. An unsaved edit in
        ' txtPEC or txtCodiceDestinatario can therefore decide the result.
        Dim strCodiceDestUfficioPA As String = Trim(txtCodiceDestinatario.Text)
        Dim strPEC As String = Trim(txtPEC.Text)
        Dim DatiModificati As Boolean
        ' The checks stop at the first difference. The comparisons are exact and case-sensitive,
        ' and the database values are not trimmed, so a trailing space counts as a change.
        ' Example: registry Cap "20100" against document Cap "20121" returns True at the Cap test,
        ' before Nazione is looked at.
        If DescrizioneNominativo_anag <> DescrizioneNominativo_doc Then
            DatiModificati = True
        ElseIf Indirizzo_anag <> Indirizzo_doc Then
            DatiModificati = True
        ElseIf Città_anag <> Città_doc Then
            DatiModificati = True
        ElseIf Provincia_anag <> Provincia_doc Then
            DatiModificati = True
        ElseIf Cap_anag <> Cap_doc Then
            DatiModificati = True
        ElseIf Nazione_anag <> Nazione_doc Then
            DatiModificati = True
        ElseIf Piva_anag <> Piva_doc Then
            DatiModificati = True
        ElseIf CodiceFiscale_anag <> CodiceFiscale_doc Then
            DatiModificati = True
        ElseIf PEC_anag <> strPEC Then
            DatiModificati = True
        ElseIf CodUfficioPA_anag <> strCodiceDestUfficioPA Then
            DatiModificati = True
        ElseIf IvaSospesa_anag <> IvaSospesa_doc Then
            DatiModificati = True
        Else
            DatiModificati = False
        End If
        Return DatiModificati
    End Function

    ''' <summary>
    ''' Copies the current registry data into the saved document row and onto the form, then hides
    ''' the update panel.
    ''' </summary>
    Private Sub lnk_AggiornaDatiAnagrafica_Click(sender As Object, e As EventArgs) Handles lnk_AggiornaDatiAnagrafica.Click
        Dim intIDDocumento As Integer
        If Len2(txtIDDoc.Text) = 0 Then
            intIDDocumento = 0
        Else
            intIDDocumento = Convert.ToInt32(txtIDDoc.Text)
        End If
        ' txtIDAnagrafica must hold an integer here; Convert.ToInt32 throws on an empty or
        ' non-numeric text and this method has no handler.
        intIDAnagrafica = Convert.ToInt32(txtIDAnagrafica.Text)

        ' recupera dati dall'anagrafica
        Dim dsAnagrafica As New DataSet
        dsAnagrafica = cl._DataSet("SELECT * FROM ANAGRAFICA WHERE IDAnagrafica = '" & intIDAnagrafica & "'", "ANAGRAFICA")
        Dim DescrizioneNominativo_anag As String
        Dim Indirizzo_anag As String
        Dim Città_anag As String
        Dim Provincia_anag As String
        Dim Cap_anag As String
        Dim Nazione_anag As String
        Dim Piva_anag As String
        Dim CodiceFiscale_anag As String
        Dim IvaSospesa_anag As Boolean
        ' All of the work, including the UPDATE, the form refresh and the message, runs inside
        ' this loop, once per registry row. If the id matches no row, nothing is written, shown or
        ' hidden.
        For i = 0 To dsAnagrafica.Tables(0).Rows.Count - 1
            DescrizioneNominativo_anag = dsAnagrafica.Tables(0).Rows(i).Item("DescrizioneNominativo").ToString
            Indirizzo_anag = dsAnagrafica.Tables(0).Rows(i).Item("Indirizzo").ToString
            Città_anag = dsAnagrafica.Tables(0).Rows(i).Item("Città").ToString
            Provincia_anag = dsAnagrafica.Tables(0).Rows(i).Item("Provincia").ToString
            Cap_anag = dsAnagrafica.Tables(0).Rows(i).Item("Cap").ToString
            Nazione_anag = dsAnagrafica.Tables(0).Rows(i).Item("Nazione").ToString
            Piva_anag = dsAnagrafica.Tables(0).Rows(i).Item("Piva").ToString
            CodiceFiscale_anag = dsAnagrafica.Tables(0).Rows(i).Item("CodiceFiscale").ToString
            If intTipoDocumento = 2 Or intTipoDocumento = 12 Then
                If dsAnagrafica.Tables(0).Rows(i).Item("IvaSospesa") Is DBNull.Value Then
                    IvaSospesa_anag = False
                Else
                    IvaSospesa_anag = dsAnagrafica.Tables(0).Rows(i).Item("IvaSospesa")
                End If
            Else
                IvaSospesa_anag = False
            End If
            ' The UPDATE writes nine columns. PEC and CodUfficioPA are not stored in TabDocumenti
            ' here; they are only reloaded onto the form further down.
            Dim queryString As String = "UPDATE TabDocumenti SET [RagSociale_Nominativo] = @RagSociale_Nominativo " &
                ",[Indirizzo] = @Indirizzo " &
                ",[Città] = @Città " &
                ",[Provincia] = @Provincia " &
                ",[Cap] = @Cap " &
                ",[Nazione] = @Nazione " &
                ",[Piva] = @Piva " &
                ",[CodiceFiscale] = @CodiceFiscale " &
                ",[IvaSospesa] = @IvaSospesa " &
                " WHERE IDDocumento = '" & intIDDocumento & "'"
            ' A fresh connection is opened for the single UPDATE and is disposed by Using even
            ' when ExecuteNonQuery throws.
            Using connection As New SqlClient.SqlConnection(DB_connessione.strConnServer())
                Dim command As New SqlClient.SqlCommand(queryString, connection)
                command.Parameters.AddWithValue("@RagSociale_Nominativo", DescrizioneNominativo_anag)
                command.Parameters.AddWithValue("@Indirizzo", Indirizzo_anag)
                command.Parameters.AddWithValue("@Città", Città_anag)
                command.Parameters.AddWithValue("@Provincia", Provincia_anag)
                command.Parameters.AddWithValue("@Cap", Cap_anag)
                command.Parameters.AddWithValue("@Nazione", Nazione_anag)
                command.Parameters.AddWithValue("@Piva", Piva_anag)
                command.Parameters.AddWithValue("@CodiceFiscale", CodiceFiscale_anag)
                command.Parameters.AddWithValue("@IvaSospesa", IvaSospesa_anag)
                ' A database error is shown in a message box and the handler ends, so the form
                ' fields below are not overwritten and the success message does not appear.
                Try
                    connection.Open()
                    Dim rowsAffected As Integer = command.ExecuteNonQuery()
                    Console.WriteLine("RowsAffected: {0}", rowsAffected)
                    connection.Close()
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                End Try
            End Using


            ' aggiorna sul form
            txtRagSoc_D.Text = Trim(DescrizioneNominativo_anag)
            ' The form fields get trimmed copies, while the document row receives the untrimmed
            ' values that were read.
            txtIndirizzo_D.Text = Trim(Indirizzo_anag)
            txtCittà_D.Text = Trim(Città_anag)
            txtProvincia_D.Text = Trim(Provincia_anag)
            txtCap_D.Text = Trim(Cap_anag)
            cmbNazione_D.Text = Trim(Nazione_anag)
            txtPIVA_D.Text = Trim(Piva_anag)
            txtCF_D.Text = Trim(CodiceFiscale_anag)
            ' Setting Checked from code does not raise the Click event, so opzIvaSospesa_Click,
            ' which sets lblSplitPayment and totals, does not run from this line.
            opzIvaSospesa.Checked = IvaSospesa_anag
            txtNomInModifica.Text = Trim(DescrizioneNominativo_anag)
            ' A local re-read of txtIDAnagrafica, with empty treated as 0, used for the two scalar
            ' lookups below; it hides the class field of the same name.
            Dim intIDAnagrafica As Integer
            If Len2(txtIDAnagrafica.Text) = 0 Then
                intIDAnagrafica = 0
            Else
                intIDAnagrafica = txtIDAnagrafica.Text
            End If
            ' The recipient code and PEC are fetched separately from ANAGRAFICA because the loop
            ' above does not read them.
            txtCodiceDestinatario.Text = Trim(cl.sqlScalar_str("SELECT CodUfficioPA FROM ANAGRAFICA WHERE IDAnagrafica ='" & intIDAnagrafica & "'").ToString)
            txtPEC.Text = Trim(cl.sqlScalar_str("SELECT PEC FROM ANAGRAFICA WHERE IDAnagrafica ='" & intIDAnagrafica & "'").ToString)
            ' The committente country code is looked up in Tab_CodiciISOStati by matching the
            ' country description text. The description passes through Apici before it goes into
            ' the query.
            Dim CodISO_Committente As String = Trim(cl.sqlScalar_str("SELECT CodISO FROM Tab_CodiciISOStati WHERE Descrizione ='" & Apici(Nazione_anag) & "'"))
            txtCodNazione_Committente.Text = CodISO_Committente
            ' The panel is hidden and Timer1 stopped, mirroring the "no changes" branch of
            ' lnkAggiornaDatiIntestatario_LinkClicked.
            pan_AggiornaDatiAnagrafici.Visible = False
            Timer1.Stop()
            btnAggiornaDatiAnagrafici.Visible = True
            MessageBoxAutoClose.Show("Dati Anagrafici modificati nel documento.", "info")
        Next i


    End Sub


    ''' <summary>
    ''' Sums the NumColli column over every grid row and writes the total to txtNumColli, whatever
    ''' the state of opzCalcolaColliAut. Example: rows holding 2, 0 and 1.5 give 3.5. With no rows,
    ''' txtNumColli keeps its current text.
    ''' </summary>
    Private Sub btnCalcolaNColli_Click(sender As Object, e As EventArgs) Handles btnCalcolaNColli.Click
        If dgDettagli.RowCount <> 0 Then
            Dim NumColli As Single = 0
            For i As Integer = 0 To dgDettagli.RowCount - 1 Step 1
                Dim intIDArticolo As Integer = dgDettagli.Item(nCol_IDarticolo, i).Value
                ' Zero rows are skipped, and so are empty or DBNull cells.
                If Len2(Convert.ToString(dgDettagli.Item(ncol_NumColli, i).Value)) <> 0 AndAlso CSng(dgDettagli.Item(ncol_NumColli, i).Value) <> 0 Then
                    NumColli = NumColli + dgDettagli.Item(ncol_NumColli, i).Value
                End If
            Next
            txtNumColli.Text = NumColli
        End If
    End Sub

    ''' <summary>
    ''' Same total as btnCalcolaNColli_Click, but only when opzCalcolaColliAut is checked. When it
    ''' is unchecked, a manually typed txtNumColli is left untouched.
    ''' </summary>
    Sub CalcNumColli()
        If dgDettagli.RowCount <> 0 Then
            Dim NumColli As Single = 0
            If opzCalcolaColliAut.Checked = True Then
                For i As Integer = 0 To dgDettagli.RowCount - 1 Step 1
                    Dim intIDArticolo As Integer = dgDettagli.Item(nCol_IDarticolo, i).Value
                    If Len2(Convert.ToString(dgDettagli.Item(ncol_NumColli, i).Value)) <> 0 AndAlso CSng(dgDettagli.Item(ncol_NumColli, i).Value) <> 0 Then
                        NumColli = NumColli + dgDettagli.Item(ncol_NumColli, i).Value
                    End If
                Next
                txtNumColli.Text = NumColli
            End If
        End If
    End Sub

    Private Sub txtCF_D_TextChanged(sender As Object, e As EventArgs) Handles txtCF_D.TextChanged

    End Sub

    ''' <summary>
    ''' Shows lblSplitPayment only while opzIvaSospesa is checked. CalcoloTotali is then called on
    ''' every user click, so totals follow the checkbox.
    ''' </summary>
    Private Sub opzIvaSospesa_Click(sender As Object, e As EventArgs) Handles opzIvaSospesa.Click
        If opzIvaSospesa.Checked Then
            lblSplitPayment.Visible = True
        Else
            lblSplitPayment.Visible = False
        End If
        ' Calcolo totali
        CalcoloTotali()
    End Sub

    ''' <summary>
    ''' The vehicle fields all call YellowColor on GotFocus and WhiteColor on LostFocus, in pairs;
    ''' each pair must be kept together when a field is added or removed.
    ''' </summary>
    Private Sub cmbMarca_GotFocus(sender As Object, e As EventArgs) Handles cmbMarca.GotFocus
        YellowColor(cmbMarca)
    End Sub

    Private Sub cmbMarca_LostFocus(sender As Object, e As EventArgs) Handles cmbMarca.LostFocus
        WhiteColor(cmbMarca)
    End Sub

    Private Sub txtModelloAuto_GotFocus(sender As Object, e As EventArgs) Handles txtModelloAuto.GotFocus
        YellowColor(txtModelloAuto)
    End Sub

    Private Sub txtModelloAuto_LostFocus(sender As Object, e As EventArgs) Handles txtModelloAuto.LostFocus
        WhiteColor(txtModelloAuto)
    End Sub

    Private Sub txtTarga_GotFocus(sender As Object, e As EventArgs) Handles txtTarga.GotFocus
        YellowColor(txtTarga)
    End Sub

    Private Sub txtTarga_LostFocus(sender As Object, e As EventArgs) Handles txtTarga.LostFocus
        WhiteColor(txtTarga)
    End Sub

    Private Sub txtTelaio_GotFocus(sender As Object, e As EventArgs) Handles txtTelaio.GotFocus
        YellowColor(txtTelaio)
    End Sub

    Private Sub txtTelaio_LostFocus(sender As Object, e As EventArgs) Handles txtTelaio.LostFocus
        WhiteColor(txtTelaio)
    End Sub

    Private Sub txtKMPercorsi_GotFocus(sender As Object, e As EventArgs) Handles txtKMPercorsi.GotFocus
        YellowColor(txtKMPercorsi)
    End Sub

    Private Sub txtKMPercorsi_LostFocus(sender As Object, e As EventArgs) Handles txtKMPercorsi.LostFocus
        WhiteColor(txtKMPercorsi)
    End Sub

    ''' <summary>
    ''' Opens the customer's vehicle list and copies the chosen vehicle into the form.
    ''' intElementoSel is zeroed first, so a zero after the dialog means nothing was chosen.
    ''' </summary>
    Private Sub btnVeicolo_Click(sender As Object, e As EventArgs) Handles btnVeicolo.Click
        intElementoSel = 0
        ' Without a name in txtNomInModifica no vehicle list is opened, since the list is filtered
        ' by the document's registry entry.
        If Len2(txtNomInModifica.Text) = 0 Then
            Exit Sub
        Else
            ' The list is filtered by the text of txtIDAnagrafica and labelled with the current
            ' name before being shown modally.
            Form_ElencoAutoCLiente.FiltraElencoAutoXCliente(txtIDAnagrafica.Text)
            Form_ElencoAutoCLiente.lblFornitore.Text = txtNomInModifica.Text
            Form_ElencoAutoCLiente.ShowDialog()
            If intElementoSel <> 0 Then
                ' Loads the TabVeicoli_SchedaCliente row whose IDVeicoloCliente equals the chosen
                ' id.
                Dim strSql As String = "SELECT * FROM TabVeicoli_SchedaCliente WHERE IDVeicoloCliente= '" & intElementoSel & "'"
                Dim dsVeicoloCliente As DataSet = cl._DataSet(strSql, "TabVeicoli_SchedaCliente")
                Dim rowsNumb As Integer = dsVeicoloCliente.Tables(0).Rows.Count
                Dim y As Integer = 0
                ' Each returned row overwrites the same fields, so if several rows come back the
                ' last one is shown. With none, the fields keep their previous values.
                Do While y < rowsNumb
                    txtIDVeicoloCliente.Text = dsVeicoloCliente.Tables(0).Rows(y).Item("IDVeicoloCliente")
                    cmbMarca.Text = dsVeicoloCliente.Tables(0).Rows(y).Item("Marca").ToString
                    txtModelloAuto.Text = dsVeicoloCliente.Tables(0).Rows(y).Item("ModelloAutomezzo").ToString
                    txtTarga.Text = dsVeicoloCliente.Tables(0).Rows(y).Item("Targa").ToString
                    txtTelaio.Text = dsVeicoloCliente.Tables(0).Rows(y).Item("Telaio").ToString
                    txtKMPercorsi.Text = dsVeicoloCliente.Tables(0).Rows(y).Item("KmPercorsi").ToString
                    y = y + 1
                Loop
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears the linked vehicle id and all vehicle fields, detaching the vehicle from the document
    ''' on the form only.
    ''' </summary>
    Private Sub btnCancVeicoliAss_Click(sender As Object, e As EventArgs) Handles btnCancVeicoliAss.Click
        txtIDVeicoloCliente.Text = vbNullString
        cmbMarca.Text = vbNullString
        txtModelloAuto.Text = vbNullString
        txtTarga.Text = vbNullString
        txtTelaio.Text = vbNullString
        txtKMPercorsi.Text = vbNullString
    End Sub
    ''' <summary>
    ''' Binds cmbMarca to every TabVeicoli_Marche row ordered by Marca, showing Marca and using
    ''' IDMarca as the value.
    ''' </summary>
    Sub PopolaMarche()
        Dim strSql As String = "SELECT * FROM TabVeicoli_Marche Order by Marca "
        Dim dsMarche As DataSet = cl._DataSet(strSql, "TabVeicoli_Marche")
        cmbMarca.DataSource = dsMarche.Tables.Item("TabVeicoli_Marche")
        cmbMarca.DisplayMember = "Marca"
        cmbMarca.ValueMember = "IDMarca"
    End Sub

End Class
