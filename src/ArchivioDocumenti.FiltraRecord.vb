Partial Public Class ArchivioDocumenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refilters only while bitAvviaFiltro is True; FiltraRecord checks the same flag again, so the
    ''' check here just avoids an empty call.
    ''' </summary>
    Private Sub cmbNumSec_KeyDown(sender As Object, e As KeyEventArgs)
        If bitAvviaFiltro = True Then
            FiltraRecord()
        End If
    End Sub

    ''' <summary>
    ''' Each keystroke reruns the whole query, because the number search is rebuilt from the box's
    ''' current text every time.
    ''' </summary>
    Private Sub txtNumDoc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumDoc.TextChanged
        If bitAvviaFiltro = True Then
            FiltraRecord()
        End If
    End Sub

    Private Sub txtPostazioneVendita_TextChanged(sender As Object, e As EventArgs) Handles txtPostazioneVendita.TextChanged
        If bitAvviaFiltro = True Then
            FiltraRecord()
        End If
    End Sub

    ''' <summary>
    ''' KeyPress fires before the typed character reaches txtNumDoc, so the name search box is
    ''' emptied first and the search then runs on the document number alone.
    ''' </summary>
    Private Sub txtNumDoc_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumDoc.KeyPress
        txtCercaXNominativo.Text = Nothing
    End Sub

    ''' <summary>
    ''' SelezionaTipoDoc runs before FiltraRecord so that whatever it sets up for the new document
    ''' type is in place when the query is built. This handler does not check bitAvviaFiltro itself;
    ''' FiltraRecord returns at once if the flag is off.
    ''' </summary>
    Private Sub cmbTipoDoc_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbTipoDoc.SelectionChangeCommitted
        SelezionaTipoDoc()
        FiltraRecord()
    End Sub

    ''' <summary>
    ''' The chosen sort text is stored before the flag is checked, so the choice is saved even while
    ''' filtering is turned off.
    ''' </summary>
    Private Sub cmbOrdinaPer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOrdinaPer.SelectedIndexChanged
        Dim strOrdinaPer As String = ""
        If Len2(cmbOrdinaPer.Text) <> 0 Then
            strOrdinaPer = Trim(cmbOrdinaPer.Text)
        End If
        ' An empty combo passes "" rather than Nothing, because strOrdinaPer starts as "".
        _Agg_StatoCampoTesto("cmbOrdinaPer", Me.Name, strOrdinaPer)

        If bitAvviaFiltro = True Then
            FiltraRecord()
        End If
    End Sub

    Private Sub opzVisDocGenerati_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opzVisDocGenerati.Click
        FiltraRecord()
    End Sub

    Private Sub opzFiltraOrdiniEvasi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opzFiltraOrdiniNonEvasi.Click
        FiltraRecord()
    End Sub

    ''' <summary>
    ''' Reads every filter control into a local value, where Nothing or 0 means "no filter on this
    ''' field", then hands them all to DSArchivioDocumenti, which builds and runs the query. It does
    ''' nothing while bitAvviaFiltro is False or no document type is shown, so handlers can call it
    ''' freely during form setup.
    ''' </summary>
    Public Sub FiltraRecord()
        If bitAvviaFiltro = False Then Exit Sub
        If Len(cmbTipoDoc.Text) = 0 Then Exit Sub
        Dim strData As String
        Dim strNominativo As String
        Dim strNumDoc As String
        Dim strNumDocRicevuto As String
        Dim StrIDUtente As String
        Dim StrIDCassa As String
        Dim intIDCentroDiCosto As String
        Dim strOrdiniNonEvasi As String
        Dim strIDAnagrafica As String
        Dim intAnnoSelezionato As Integer
        Dim LIntTipoDocumento As Integer


        Dim strMarca, strModello, strTarga, strTelaio, strCausale, strLibero1, strLibero2, strLibero3 As String

        Dim strQueryWhere As New System.Text.StringBuilder

        ' The selected value is also kept in the field intTipoDocumento, which the payment-state
        ' check below reads.
        LIntTipoDocumento = Convert.ToInt32(cmbTipoDoc.SelectedValue)
        intTipoDocumento = LIntTipoDocumento

        Dim GiornoCorr = Convert.ToInt32(DataNow().Day)
        Dim MeseCorr = DataNow().Month
        Dim AnnoCorr = DataNow().Year
        ' Builds today's date as year/month/day text, for example 2024/3/5 for the fifth day of
        ' the third month. Assigning the parsed Date back to a String stores it in the current
        ' culture's date format.
        strData = Convert.ToString(AnnoCorr & "/" & MeseCorr & "/" & GiornoCorr)
        strData = Convert.ToDateTime(strData)

        If Len2(cmbAnno1.Text) <> 0 Then
            If Not Integer.TryParse(cmbAnno1.Text, intAnnoSelezionato) Then intAnnoSelezionato = 0
        Else
            intAnnoSelezionato = 0
        End If

        ' The list position maps to the ordering cases in DSArchivioDocumenti: 0 and 1 sort by
        ' date ascending or descending, 2 and 3 by number, 4 by name. With no selection the value
        ' is -1, which gives no ORDER BY.
        Dim intIDOrdinamento As Integer = Convert.ToInt32(cmbOrdinaPer.SelectedIndex)

        If Len2(cmbCausale.Text) <> 0 Then
            strCausale = Trim(cmbCausale.Text)
        Else
            strCausale = Nothing
        End If

        strDescrizioneDoc = DSFiltraDescrDocumento(LIntTipoDocumento)
        ' The window title always shows the current year, whatever year is selected in cmbAnno1.
        Me.Text = "Archivio Documenti " & strDescrizioneDoc & " - " & "Anno:" & Convert.ToInt32(DataNow.Year)

        Dim StrPeriodo As String = Nothing
        ' The checks run in this order, so if several options were checked the last one wins.
        ' opzAdOggi clears the period, so no date clause is added.
        If opzGiornoCorr.Checked = True Then StrPeriodo = "GiornoCorr"
        If opzMeseCorrente.Checked = True Then StrPeriodo = "MeseCorr"
        If opzAnno.Checked = True Then StrPeriodo = "PerAnno"
        If opzDate.Checked = True Then StrPeriodo = "PerDate"
        If opzDataFattFornitore.Checked = True Then StrPeriodo = "PerDateFattFornitore"
        If opzAdOggi.Checked = True Then StrPeriodo = Nothing

        Dim Data_Inizio As Date
        Dim Data_fine As Date

        ' Both date ranges use the same two pickers. Their text is converted to Date under the
        ' current culture.
        If opzDate.Checked = True Or opzDataFattFornitore.Checked = True Then
            Data_Inizio = dteDataInizio.Text
            Data_fine = dteDataFine.Text
            ' When the start date is after the end date, the method returns after the message and
            ' the list keeps its previous rows.
            If Data_Inizio > Data_fine Then
                MessageBox.Show("La data Inizio non può essere maggiore della data Fine ricerca!", "Errore criterio ricerca", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If

        If Len2(txtIDAnagr.Text) = 0 Then
            strIDAnagrafica = Nothing
        Else
            strIDAnagrafica = txtIDAnagr.Text
        End If
        ' The name is always Nothing on this path, so the RagSociale_Nominativo clause is never
        ' added from here.
        strNominativo = Nothing

        If Len2(txtNumDoc.Text) <> 0 Then
            strNumDoc = Trim(txtNumDoc.Text)
        Else
            strNumDoc = Nothing
        End If

        If Len2(cmbAnno1.Text) <> 0 Then
            If Not Integer.TryParse(cmbAnno1.Text, intAnnoSelezionato) Then intAnnoSelezionato = 0
        Else
            intAnnoSelezionato = 0
        End If

        If Len2(txtNumDocRicevuto.Text) <> 0 Then
            strNumDocRicevuto = Trim(txtNumDocRicevuto.Text)
        Else
            strNumDocRicevuto = Nothing
        End If

        If Len2(cmbOperatore.Text) <> 0 Then
            ' The operator's id comes from SelectedValue and not from the shown text.
            ' DSArchivioDocumenti later converts it to an integer.
            StrIDUtente = Convert.ToString(cmbOperatore.SelectedValue)
        Else
            StrIDUtente = Nothing
        End If

        If Len2(txtPostazioneVendita.Text) <> 0 Then
            StrIDCassa = Trim(txtPostazioneVendita.Text)
        Else
            StrIDCassa = Nothing
        End If

        If Len2(cmbCentriDiCosto.Text) <> 0 Then
            ' The id is kept as text here, but the matching parameter of DSArchivioDocumenti is
            ' Integer, so VB converts it on the call. Nothing becomes 0, and 0 means no
            ' cost-centre filter.
            intIDCentroDiCosto = Convert.ToString(cmbCentriDiCosto.SelectedValue)
        Else
            intIDCentroDiCosto = Nothing
        End If

        Dim strVisDocInclusi As String
        ' When opzVisDocGenerati is checked, generated documents are included. When it is
        ' unchecked, "True" makes DSArchivioDocumenti keep only rows with IDDocGenerato = 0, for
        ' types other than 4 and 5.
        If opzVisDocGenerati.Checked = True Then
            strVisDocInclusi = Nothing
        Else
            strVisDocInclusi = "True"
        End If

        ' This value only has an effect for document types 4 and 5, where it decides whether rows
        ' with a non-null Evaso are hidden.
        If opzFiltraOrdiniNonEvasi.Checked = True Then
            strOrdiniNonEvasi = "VisOrdiniNonEvasi"
        Else
            strOrdiniNonEvasi = "VisOrdiniEvasiENon"
        End If

        ' If none of the three options is checked, the variable keeps VB's default of Nothing,
        ' which means no payment filter.
        Dim strStatoPagam As String
        If opzSaldate.Checked = True Then
            strStatoPagam = "Saldate"
        ElseIf opzDaSaldare.Checked = True Then
            strStatoPagam = "NonSaldate"
        ElseIf opzSaldateENonSaldate.Checked = True Then
            strStatoPagam = Nothing
        End If

        ' The payment state is only filtered for these document types; for any other type the
        ' choice is dropped.
        Dim arrIDTipoDocPagam() As Integer = {2, 3, 8, 9, 10, 13}
        If Not arrIDTipoDocPagam.Contains(intTipoDocumento) Then
            strStatoPagam = Nothing
        End If

        If Len2(cmbMarca.Text) <> 0 Then
            strMarca = Trim(cmbMarca.Text)
        Else
            strMarca = Nothing
        End If

        If Len2(txtModelloAuto.Text) <> 0 Then
            strModello = Trim(txtModelloAuto.Text)
        Else
            strModello = Nothing
        End If


        If Len2(txtTarga.Text) <> 0 Then
            strTarga = Trim(txtTarga.Text)
        Else
            strTarga = Nothing
        End If

        If Len2(txtTelaio.Text) <> 0 Then
            strTelaio = Trim(txtTelaio.Text)
        Else
            strTelaio = Nothing
        End If

        If Len2(txtLibero1.Text) <> 0 Then
            strLibero1 = Trim(txtLibero1.Text)
        Else
            strLibero1 = Nothing
        End If

        If Len2(txtLibero2.Text) <> 0 Then
            strLibero2 = Trim(txtLibero2.Text)
        Else
            strLibero2 = Nothing
        End If

        If Len2(txtLibero3.Text) <> 0 Then
            strLibero3 = Trim(txtLibero3.Text)
        Else
            strLibero3 = Nothing
        End If

        ' Each e-invoice option has three states: SI, NO, or Nothing when neither button is
        ' checked, which leaves that column unfiltered.
        Dim strFiltroXMLInviato As String = Nothing
        If opzXMLInviato_SI.Checked = True Then
            strFiltroXMLInviato = "XMLInviato_SI"
        ElseIf opzXMLInviato_NO.Checked = True Then
            strFiltroXMLInviato = "XMLInviato_NO"
        End If

        Dim strFIltroXMLCreato As String = Nothing
        If opzXMLCreato_SI.Checked = True Then
            strFIltroXMLCreato = "XMLCreato_SI"
        ElseIf opzXMLCreato_NO.Checked = True Then
            strFIltroXMLCreato = "XMLCreato_NO"
        End If

        Dim strFIltroXMLConsegnato As String = Nothing
        If opzXMLConsegnato_SI.Checked = True Then
            strFIltroXMLConsegnato = "XMLConsegnato_SI"
        ElseIf opzXMLConsegnato_NO.Checked = True Then
            strFIltroXMLConsegnato = "XMLConsegnato_NO"
        End If

        ' Index 0 leaves the value as "". VB treats "" as equal to Nothing, so no job-sheet
        ' condition is added.
        Dim strStatoLavoro As String = ""
        If Convert.ToInt32(cmbStatoSchedaIntervento.SelectedIndex) <> 0 Then
            If Len2(cmbStatoSchedaIntervento.Text) <> 0 Then
                strStatoLavoro = cmbStatoSchedaIntervento.Text
            Else
                strStatoLavoro = Nothing
            End If
        End If

        ' Nothing is passed for strFiltraXTipoDocEData_FormAnagrafica, so DSArchivioDocumenti
        ' builds the period and customer clauses itself instead of taking a ready-made clause.
        DSArchivioDocumenti(LIntTipoDocumento, StrPeriodo, strNominativo, strNumDoc, strData, Data_Inizio,
                            Data_fine, intAnnoSelezionato, intIDOrdinamento, strVisDocInclusi, strIDAnagrafica, strNumDocRicevuto,
                            StrIDUtente, StrIDCassa, strOrdiniNonEvasi, strStatoPagam, intIDCentroDiCosto, strMarca, strModello, strTarga, strTelaio,
                            strCausale, Nothing, strLibero1, strLibero2, strLibero3, strStatoLavoro, strFiltroXMLInviato, strFIltroXMLCreato, strFIltroXMLConsegnato)
    End Sub

    ''' <summary>
    ''' Every condition is appended as a fragment that starts with " AND ", so the fragments can
    ''' follow the fixed base condition IDDocumento &gt; 0 in any combination. String parameters
    ''' equal to Nothing or "" add nothing, because VB compares Nothing with strings as "". Integer
    ''' parameters add nothing when they are 0. The finished query, with or without paging, goes to
    ''' LoadData together with the WHERE fragment on its own.
    ''' </summary>
    Sub DSArchivioDocumenti(ByVal intIDTipoDoc As Integer, ByVal StrPeriodo As String, ByVal strNominativo As String, ByVal strNumDoc As String, ByVal strData As String, ByVal Data_Inizio As Date, ByVal Data_fine As Date, ByVal intAnnoSelezionato As Integer, ByVal intIDOrdinamento As Integer, ByVal strVisDocInclusi As String, ByVal strIDAnagrafica As String, ByVal strNumDocRicevuto As String, ByVal strIDUtente As String, ByVal strIDCassa As String, ByVal strOrdiniNonEvasi As String, ByVal strStatoPagamento As String, ByVal strIDCentroDiCosto As Integer, ByVal strMarca As String, ByVal strModello As String, ByVal strTarga As String, ByVal strTelaio As String, ByVal strCausale As String, ByVal strFiltraXTipoDocEData_FormAnagrafica As String, ByVal strLibero1 As String, ByVal strLibero2 As String, ByVal strLibero3 As String, ByVal strStatoLavoro As String, ByVal strFiltroXMLInviato As String, ByVal strFIltroXMLCreato As String, ByVal strFIltroXMLConsegnato As String)

        Dim strQueryWhere As New System.Text.StringBuilder
        Dim strQueryOrder As String
        Dim strQueryLista As String

        Dim GiornoCorr = Convert.ToInt32(DataNow().Day)
        Dim MeseCorr = Convert.ToInt32(DataNow().Month)
        Dim AnnoCorr = Convert.ToInt32(DataNow().Year)

        ' These are prefix matches. For example, Libero1 "AB" gives "Libero1 LIKE 'AB%'", which
        ' matches "ABC" but not "XAB". Each text value passes through Apici before it is inserted
        ' into the SQL text.
        If strLibero1 <> Nothing Then
            strQueryWhere.Append(" AND TabDocumenti.Libero1 LIKE '" & Trim(Apici(strLibero1)) & "%'")
        End If

        If strLibero2 <> Nothing Then
            strQueryWhere.Append(" AND TabDocumenti.Libero2 LIKE '" & Trim(Apici(strLibero2)) & "%'")
        End If

        If strLibero3 <> Nothing Then
            strQueryWhere.Append(" AND TabDocumenti.Libero3 LIKE '" & Trim(Apici(strLibero3)) & "%'")
        End If

        ' Pagato is compared with 1 or 0. FiltraRecord already sets this to Nothing for types
        ' outside its payment list.
        If strStatoPagamento = "Saldate" Then
            strQueryWhere.Append(" AND TabDocumenti.Pagato = 1 ")
        ElseIf strStatoPagamento = "NonSaldate" Then
            strQueryWhere.Append(" AND TabDocumenti.Pagato = 0 ")
        End If

        If strMarca <> Nothing Then
            strQueryWhere.Append(" AND TabDocumenti.Marca LIKE '" & Trim(Apici(strMarca)) & "%'")
        End If

        If strModello <> Nothing Then
            strQueryWhere.Append(" AND TabDocumenti.ModelloAutomezzo LIKE '" & Trim(Apici(strModello)) & "%'")
        End If

        If strTarga <> Nothing Then
            strQueryWhere.Append(" AND TabDocumenti.Targa LIKE '" & Trim(Apici(strTarga)) & "%'")
        End If

        If strTelaio <> Nothing Then
            strQueryWhere.Append(" AND TabDocumenti.Telaio LIKE '" & Trim(Apici(strTelaio)) & "%'")
        End If

        If strCausale <> Nothing Then
            ' CausaleTrasporto uses exact equality, not a prefix LIKE, so the combo text must
            ' match the stored value in full.
            strQueryWhere.Append(" AND TabDocumenti.CausaleTrasporto = '" & Apici(strCausale) & "'")
        End If

        ' The date parts are inserted as quoted numbers. For example, day 5 of month 3 gives
        ' DATEPART(DAY, …) = '5' AND DATEPART(month, …) = '3' plus the current year.
        Select Case StrPeriodo
            Case "GiornoCorr"
                strQueryWhere.Append(" AND DATEPART(DAY, TabDocumenti.DataDocumento) = '" & GiornoCorr & "' AND DATEPART(month, TabDocumenti.DataDocumento) = '" & MeseCorr & "' AND DATEPART(YEAR, TabDocumenti.DataDocumento) = '" & AnnoCorr & "'")
            Case "MeseCorr"
                strQueryWhere.Append(" AND DATEPART(month, TabDocumenti.DataDocumento) = '" & MeseCorr & "' AND DATEPART(YEAR, TabDocumenti.DataDocumento) = '" & AnnoCorr & "'")
            Case "PerAnno"
                strQueryWhere.Append(" AND DATEPART(YEAR, TabDocumenti.DataDocumento) = '" & intAnnoSelezionato & "'")
                ' The text "Filtra per mese" is the combo's no-month choice. Any other text goes
                ' through OttieniNumeroMese, and the resulting month number is ANDed with the
                ' selected year.
                Dim strMeseDaFiltrare As String = cmbFiltraMese.Text.Trim()
                If strMeseDaFiltrare = "Filtra per mese" Then
                    'Nessun filtro per mese
                Else
                    Dim intNumeroMese As Integer = OttieniNumeroMese(strMeseDaFiltrare)
                    strQueryWhere.Append(" AND DATEPART(month, TabDocumenti.DataDocumento) = '" & intNumeroMese & "'")
                End If
            Case "PerDate"
                ' Both bounds are inclusive (>= and <=) and are written with FormattaDataISO. The
                ' supplier-invoice variant below tests DataFattFornitore instead of DataDocumento.
                strQueryWhere.Append(" AND TabDocumenti.DataDocumento >= '" & FormattaDataISO(Data_Inizio) & "' AND TabDocumenti.DataDocumento <= '" & FormattaDataISO(Data_fine) & "'")
            Case "PerDateFattFornitore"
                strQueryWhere.Append(" AND TabDocumenti.DataFattFornitore >= '" & FormattaDataISO(Data_Inizio) & "' AND TabDocumenti.DataFattFornitore <= '" & FormattaDataISO(Data_fine) & "'")
        End Select

        ' A non-empty ready-made clause is appended verbatim in place of this block's period and
        ' customer clauses. FiltraRecord always passes Nothing.
        If strFiltraXTipoDocEData_FormAnagrafica = Nothing Then
            Select Case StrPeriodo
                Case "GiornoCorr"
                    strQueryWhere.Append(" AND DATEPART(DAY, TabDocumenti.DataDocumento) = '" & GiornoCorr & "' AND DATEPART(month, TabDocumenti.DataDocumento) = '" & MeseCorr & "' AND DATEPART(YEAR, TabDocumenti.DataDocumento) = '" & AnnoCorr & "'")
                Case "MeseCorr"
                    strQueryWhere.Append(" AND DATEPART(month, TabDocumenti.DataDocumento) = '" & MeseCorr & "' AND DATEPART(YEAR, TabDocumenti.DataDocumento) = '" & AnnoCorr & "'")
                Case "PerAnno"
                    strQueryWhere.Append(" AND DATEPART(YEAR, TabDocumenti.DataDocumento) = '" & intAnnoSelezionato & "'")
                Case "PerDate"
                    strQueryWhere.Append(" AND TabDocumenti.DataDocumento >= '" & FormattaDataISO(Data_Inizio) & "' AND TabDocumenti.DataDocumento <= '" & FormattaDataISO(Data_fine) & "'")
                Case "PerDateFattFornitore"
                    strQueryWhere.Append(" AND TabDocumenti.DataFattFornitore >= '" & FormattaDataISO(Data_Inizio) & "' AND TabDocumenti.DataFattFornitore <= '" & FormattaDataISO(Data_fine) & "'")
            End Select

            If strIDAnagrafica <> Nothing Or Len2(strIDAnagrafica) <> 0 Then
                ' The id text is converted with Convert.ToInt32, so text that is not a number
                ' throws a FormatException here.
                Dim intIDAnagrafica As Integer = Convert.ToInt32(strIDAnagrafica)
                strQueryWhere.Append(" AND TabDocumenti.IDAnagrafica = '" & intIDAnagrafica & "'")
            End If
        Else
            strQueryWhere.Append(strFiltraXTipoDocEData_FormAnagrafica)
        End If

        ' The "" sent by FiltraRecord for index 0 compares equal to Nothing and skips this. The
        ' "*Tutte*" entry also adds no condition.
        If strStatoLavoro <> Nothing And strStatoLavoro <> "*Tutte*" Then
            strQueryWhere.Append(" AND TabDocumenti.StatoSchedaIntervento = '" & Trim(Apici(strStatoLavoro)) & "'")
        End If

        If strNominativo <> Nothing Then
            strQueryWhere.Append(" AND TabDocumenti.RagSociale_Nominativo LIKE '" & Trim(Apici(strNominativo)) & "%'")
        End If

        If strIDAnagrafica <> Nothing Then
            Dim intIDAnagrafica As Integer = Convert.ToInt32(strIDAnagrafica)
            strQueryWhere.Append(" AND TabDocumenti.IDAnagrafica = '" & intIDAnagrafica & "'")
        End If

        ' The operator id is converted to an integer and written quoted. For example, 7 gives
        ' IDUtente = '7'.
        If strIDUtente <> Nothing Then
            Dim intIDUtente As Integer = Convert.ToInt32(strIDUtente)
            strQueryWhere.Append(" AND TabDocumenti.IDUtente = '" & intIDUtente & "'")
        End If

        If strIDCassa <> Nothing Then
            ' The sales-point text is a prefix match on IDCassa, like the vehicle fields.
            strQueryWhere.Append(" AND TabDocumenti.IDCassa LIKE '" & Trim(Apici(strIDCassa)) & "%'")
        End If

        ' strIDCentroDiCosto is an Integer, so "<> Nothing" means nonzero. The number is compared
        ' exactly, so 12 gives "IDCentroDiCosto = '12'".
        If strIDCentroDiCosto <> Nothing Then
            strQueryWhere.Append(" AND TabDocumenti.IDCentroDiCosto = '" & strIDCentroDiCosto & "'")
        End If

        If strNumDoc <> Nothing Then
            ' Unlike the other text fields, the document number is a contains match, with % on
            ' both sides. For example, "12" matches "112/A".
            strQueryWhere.Append(" AND TabDocumenti.Numerazione LIKE '%" & Trim(Apici(strNumDoc)) & "%'")
        End If

        ' For an Integer, Nothing is 0, so a document type of 0 adds no type condition.
        If intIDTipoDoc <> Nothing Then
            strQueryWhere.Append(" AND TabDocumenti.TipoDocumento = '" & intIDTipoDoc & "'")
        End If

        If strNumDocRicevuto <> Nothing Then
            ' Which column the received number is searched in depends on the type. Type 12 and any
            ' type not listed add no condition, so the received-number box has no effect for them.
            Select Case intIDTipoDoc
                'Note criterio
                Case 12
                Case 3, 10, 13 'Fatt iva vendita- Parcelle, Fatture IVA/Spesa
                    strQueryWhere.Append(" AND TabDocumenti.NumFattFornitore LIKE '%" & Trim(Apici(strNumDocRicevuto)) & "%'")
                Case 11 'DDT
                    strQueryWhere.Append(" AND TabDocumenti.NumDDT LIKE '%" & Trim(Apici(strNumDocRicevuto)) & "%'")
                Case 5 'Ordini fornitori
                    strQueryWhere.Append(" AND TabDocumenti.RifOrdine LIKE '%" & Trim(Apici(strNumDocRicevuto)) & "%'")
            End Select
        End If

        ' For types 4 and 5 only the Evaso state is filtered. For every other type, the
        ' generated-documents choice decides whether rows with a nonzero IDDocGenerato are hidden.
        If intIDTipoDoc = 4 Or intIDTipoDoc = 5 Then
            If strOrdiniNonEvasi = "VisOrdiniNonEvasi" Then
                strQueryWhere.Append(" AND (TabDocumenti.Evaso IS NULL) ")
            ElseIf strOrdiniNonEvasi = "VisOrdiniEvasiENon" Then
                '++ Serve per visualizzare gli ordini evasi
            End If
        Else
            If strVisDocInclusi <> Nothing Then
                strQueryWhere.Append(" AND TabDocumenti.IDDocGenerato = 0 ")
            End If
        End If

        'Filtro FatturaPA
        If strFiltroXMLInviato = "XMLInviato_SI" Then
            ' These columns come from the left-joined table. A document with no row there has NULL
            ' in them, so it fails both the 'True' and the 'False' test and drops out whenever any
            ' e-invoice filter is set.
            strQueryWhere.Append(" AND TabElencoFatturePA.XMLInviato = 'True' ")
        ElseIf strFiltroXMLInviato = "XMLInviato_NO" Then
            strQueryWhere.Append(" AND TabElencoFatturePA.XMLInviato = 'False' ")
        End If
        If strFIltroXMLCreato = "XMLCreato_SI" Then
            strQueryWhere.Append(" AND TabElencoFatturePA.XMLGenerato = 'True' ")
        ElseIf strFIltroXMLCreato = "XMLCreato_NO" Then
            strQueryWhere.Append(" AND TabElencoFatturePA.XMLGenerato = 'False' ")
        End If
        If strFIltroXMLConsegnato = "XMLConsegnato_SI" Then
            strQueryWhere.Append(" AND TabElencoFatturePA.XMLConsegnato = 'True' ")
        ElseIf strFIltroXMLConsegnato = "XMLConsegnato_NO" Then
            strQueryWhere.Append(" AND TabElencoFatturePA.XMLConsegnato = 'False' ")
        End If

        ' Cases 0 and 1 sort on the date and number columns that suit the type: supplier-invoice
        ' fields for 3, 10 and 13, DDT fields for 11, and the document's own fields otherwise.
        ' Cases 2 to 4 are the same for every type.
        Select Case intIDOrdinamento
            Case 0
                If intIDTipoDoc = 3 Or intIDTipoDoc = 10 Or intIDTipoDoc = 13 Then 'FAttura fornitore
                    strQueryOrder = " ORDER BY TabDocumenti.DataFattFornitore, TabDocumenti.NumFattFornitore"
                ElseIf intIDTipoDoc = 11 Then 'DDT
                    strQueryOrder = " ORDER BY TabDocumenti.DataDDT, TabDocumenti.NumDDT"
                Else
                    strQueryOrder = " ORDER BY TabDocumenti.DataDocumento, TabDocumenti.NumeroDocumento"
                End If
            Case 1
                If intIDTipoDoc = 3 Or intIDTipoDoc = 10 Or intIDTipoDoc = 13 Then 'FAttura fornitore
                    strQueryOrder = " ORDER BY TabDocumenti.DataFattFornitore DESC, TabDocumenti.NumFattFornitore DESC"
                ElseIf intIDTipoDoc = 11 Then 'DDT
                    strQueryOrder = " ORDER BY TabDocumenti.DataDDT DESC, TabDocumenti.NumDDT DESC"
                Else
                    strQueryOrder = " ORDER BY TabDocumenti.DataDocumento DESC, TabDocumenti.NumeroDocumento DESC"
                End If
            Case 2
                strQueryOrder = " ORDER BY TabDocumenti.NumeroDocumento, TabDocumenti.DataDocumento"
            Case 3
                strQueryOrder = " ORDER BY TabDocumenti.NumeroDocumento DESC, TabDocumenti.DataDocumento DESC"
            Case 4
                strQueryOrder = " ORDER BY TabDocumenti.RagSociale_Nominativo"
            Case Else
                strQueryOrder = Nothing
        End Select

        ' When verificaEsistColonnaInDB returns 0 for token, the three columns are created and
        ' filled with ''. This runs before the query because the query selects status_desc from
        ' that table.
        If verificaEsistColonnaInDB("TabElencoFatturePA", "token") = 0 Then
            CreaColonnaInDB("TabElencoFatturePA", "token", "nvarchar(100) NULL")
            cl._sql_comando("UPDATE TabElencoFatturePA SET [token] = ''")
            CreaColonnaInDB("TabElencoFatturePA", "status", "nvarchar(100) NULL")
            cl._sql_comando("UPDATE TabElencoFatturePA SET [status] = ''")
            CreaColonnaInDB("TabElencoFatturePA", "status_desc", "nvarchar(100) NULL")
            cl._sql_comando("UPDATE TabElencoFatturePA SET [status_desc] = ''")
        End If

        If chkAttivaPaginazione.Checked = False Then
            ' The base condition IDDocumento > '0' lets every fragment begin with AND. The order
            ' clause is appended last, and is empty when intIDOrdinamento was outside 0 to 4.
            strQueryLista = "SELECT TabDocumenti.*, TabElencoFatturePA.XMLInviato, TabElencoFatturePA.XMLGenerato, " +
                "TabElencoFatturePA.XMLConsegnato, TabElencoFatturePA.status_desc FROM TabDocumenti " +
                "LEFT OUTER JOIN TabElencoFatturePA ON TabDocumenti.IDDocumento = TabElencoFatturePA.IDDocumento " +
                            "WHERE TabDocumenti.IDDocumento >'0' " & strQueryWhere.ToString.Substring(0) & strQueryOrder
        Else

            'QUERY PER PAGINAZIONE
            Dim intDa As Integer = (CDbl(lblPageStart.Text) * 100) - 100 + 1
            ' Pages hold 100 rows. With lblPageStart showing 3, intDa = 300 - 100 + 1 = 201 and
            ' intA = 300.
            Dim intA As Integer = CDbl(lblPageStart.Text) * 100

            ' The ORDER BY text is placed inside ROW_NUMBER() OVER (…), so the numbering follows
            ' the chosen sort. The outer query keeps only the rows in the page range and sorts
            ' them by RowNum.
            strQueryLista = String.Format("WITH Results_CTE AS
                (
                   SELECT TabDocumenti.*, TabElencoFatturePA.XMLInviato, TabElencoFatturePA.XMLGenerato, TabElencoFatturePA.XMLConsegnato, TabElencoFatturePA.status_desc, 
                   ROW_NUMBER() OVER ({0}) AS RowNum
                   FROM TabDocumenti
                   LEFT OUTER JOIN TabElencoFatturePA ON TabDocumenti.IDDocumento = TabElencoFatturePA.IDDocumento 
                  WHERE TabDocumenti.IDDocumento > 0 ", If(strQueryOrder, " ORDER BY TabDocumenti.IDDocumento")) & strQueryWhere.ToString.Substring(0) & " )
                     SELECT *
                    FROM Results_CTE
                    WHERE RowNum BETWEEN " & intDa & " AND " & intA & " 
                    ORDER BY RowNum

                "
        End If


        ' The WHERE fragment is passed to LoadData apart from the full query, without the base
        ' condition, the join or the ordering.
        Dim strFiltroCtrlTotali As String = strQueryWhere.ToString.Substring(0)
        LoadData(strQueryLista, strFiltroCtrlTotali, Nothing)
    End Sub
End Class
