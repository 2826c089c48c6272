Imports System.Data.OleDb
Imports System.Management
Imports ClosedXML.Excel

Partial Public Class Form_Documenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds dgRatePagamenti from the payment rows of one document. intIDDoc and intTipoDoc go
    ''' into the filter passed to SQL_DSTabPagamenti, and each row of the first returned table
    ''' becomes one grid row. Values are copied column by column, and DBNull in the optional columns
    ''' is swapped for a default. A document with no payments leaves the grid empty.
    ''' </summary>
    Public Sub FiltraPagamentiCliente(ByVal intIDDoc As Integer, ByVal intTipoDoc As Integer)

        ' Clearing first means a second call for the same document shows each instalment once, not
        ' twice.
        dgRatePagamenti.Rows.Clear()

        ' The filter is a text fragment starting with AND, with both IDs embedded as quoted text.
        ' For document 57 of type 2 it reads AND IDDocumento = '57' AND TipoDocumento = '2'.
        Dim rsPag As DataSet = SQL_DSTabPagamenti(" AND IDDocumento = '" & intIDDoc & "' AND TipoDocumento = '" & intTipoDoc & "'", Nothing)

        Dim rp As Integer = 0
        Dim dRata As String
        Dim dDataPag As String
        Dim cDescrPag As String
        Dim sNumeroDocumento As String
        Dim sDescrizioneDoc As String
        Dim nImportoDocumento As Decimal
        Dim nImportoRata As Decimal
        Dim nImportoSaldato As Decimal
        Dim nImportoResiduo As Decimal
        Dim nomCliente As String
        Dim Entrata, Uscita, Acconto As Boolean
        Dim Saldato As Boolean
        Dim dDataFattura As String
        Dim Bloccato As Boolean
        Dim AccreditoIn As String
        Dim intIDPagamento As Integer
        Dim intIDDocumento As Integer
        Dim intIDModPagamento As Integer
        Dim intIDAnagrafica As Integer
        Dim intIDFornitore As Integer
        Dim intIDTipoconto As Integer
        Dim intIDBancaNominativo As Integer
        Dim intIDBancaAzienda As Integer
        Dim sDescrBancaAzienda As String
        Dim sDescrbancaNominativo As String
        Dim sNote As String
        Dim sTipoPagamento As String
        Dim AssegnoIncassato As Boolean
        Dim DataVersAssegni As String
        Dim RibaEmessa As Boolean
        ' Only Tables(0) is read. The loop runs zero times when the query returns no rows.
        For i = 0 To rsPag.Tables(0).Rows.Count - 1


            ' These columns are assigned with no DBNull check, so each must be non-null in every
            ' returned row. A DBNull makes the late-bound conversion throw, and the exception
            ' leaves the method with the rows added so far still in the grid.
            intIDPagamento = rsPag.Tables(0).Rows(i).Item("IDPagamento")
            intIDModPagamento = rsPag.Tables(0).Rows(i).Item("IDModPagamento")

            ' The scadenza date is held as a string. Whatever the column holds is turned into text
            ' by VB's late-bound conversion, and that text is what the grid shows.
            dRata = rsPag.Tables(0).Rows(i).Item("DataScadenzaRata")
            nImportoRata = rsPag.Tables(0).Rows(i).Item("ImportoRata")
            cDescrPag = rsPag.Tables(0).Rows(i).Item("DescrizionePagamento")

            Saldato = rsPag.Tables(0).Rows(i).Item("Saldato")
            Entrata = rsPag.Tables(0).Rows(i).Item("Entrata")
            Uscita = rsPag.Tables(0).Rows(i).Item("Uscita")
            ' Acconto is optional: DBNull becomes False, so the check-box cell always receives a
            ' Boolean.
            If rsPag.Tables(0).Rows(i).Item("Acconto") Is DBNull.Value Then
                Acconto = False
            Else
                Acconto = rsPag.Tables(0).Rows(i).Item("Acconto")
            End If

            ' Document description, number, amount and IDAnagrafica are copied unchanged onto
            ' every instalment row of the same document.
            sDescrizioneDoc = rsPag.Tables(0).Rows(i).Item("DescrizioneDoc")
            sNumeroDocumento = rsPag.Tables(0).Rows(i).Item("NumeroDocumento")
            nImportoDocumento = rsPag.Tables(0).Rows(i).Item("ImportoDocumento")
            intIDAnagrafica = rsPag.Tables(0).Rows(i).Item("IDAnagrafica")

            nomCliente = rsPag.Tables(0).Rows(i).Item("RagSociale_Nominativo")

            dDataFattura = rsPag.Tables(0).Rows(i).Item("DataFattura")
            intIDTipoconto = rsPag.Tables(0).Rows(i).Item("IDTipoConto")
            Bloccato = rsPag.Tables(0).Rows(i).Item("Bloccato")
            nImportoSaldato = rsPag.Tables(0).Rows(i).Item("ImportoSaldato")
            nImportoResiduo = rsPag.Tables(0).Rows(i).Item("ImportoResiduo")
            ' From here on every optional column gets the same handling. DBNull becomes an empty
            ' string for text and dates, 0 for bank IDs and False for flags, so no grid cell
            ' receives DBNull.
            If rsPag.Tables(0).Rows(i).Item("AccreditoIn") Is DBNull.Value Then
                AccreditoIn = ""
            Else
                AccreditoIn = rsPag.Tables(0).Rows(i).Item("AccreditoIn")
            End If

            If rsPag.Tables(0).Rows(i).Item("DataPagamento") Is DBNull.Value Then
                dDataPag = ""
            Else
                dDataPag = rsPag.Tables(0).Rows(i).Item("DataPagamento")
            End If

            ' A bank ID of 0 in the grid therefore means the source row had no bank set.
            If rsPag.Tables(0).Rows(i).Item("IDBancaNominativo") Is DBNull.Value Then
                intIDBancaNominativo = 0
            Else
                intIDBancaNominativo = rsPag.Tables(0).Rows(i).Item("IDBancaNominativo")
            End If

            If rsPag.Tables(0).Rows(i).Item("IDBancaAzienda") Is DBNull.Value Then
                intIDBancaAzienda = 0
            Else
                intIDBancaAzienda = rsPag.Tables(0).Rows(i).Item("IDBancaAzienda")
            End If


            If rsPag.Tables(0).Rows(i).Item("DescrBancaAzienda") Is DBNull.Value Then
                sDescrBancaAzienda = ""
            Else
                sDescrBancaAzienda = rsPag.Tables(0).Rows(i).Item("DescrBancaAzienda")
            End If

            If rsPag.Tables(0).Rows(i).Item("DescrbancaNominativo") Is DBNull.Value Then
                sDescrbancaNominativo = ""
            Else
                sDescrbancaNominativo = rsPag.Tables(0).Rows(i).Item("DescrbancaNominativo")
            End If

            If rsPag.Tables(0).Rows(i).Item("Note") Is DBNull.Value Then
                sNote = ""
            Else
                sNote = rsPag.Tables(0).Rows(i).Item("Note")
            End If

            If rsPag.Tables(0).Rows(i).Item("TipoPagamento") Is DBNull.Value Then
                sTipoPagamento = ""
            Else
                sTipoPagamento = rsPag.Tables(0).Rows(i).Item("TipoPagamento")
            End If
            If rsPag.Tables(0).Rows(i).Item("AssegnoIncassato") Is DBNull.Value Then
                AssegnoIncassato = False
            Else
                AssegnoIncassato = rsPag.Tables(0).Rows(i).Item("AssegnoIncassato")
            End If
            If rsPag.Tables(0).Rows(i).Item("DataVersamentoAssegno") Is DBNull.Value Then
                DataVersAssegni = ""
            Else
                DataVersAssegni = rsPag.Tables(0).Rows(i).Item("DataVersamentoAssegno")
            End If
            If rsPag.Tables(0).Rows(i).Item("RibaEmessa") Is DBNull.Value Then
                RibaEmessa = False
            Else
                RibaEmessa = rsPag.Tables(0).Rows(i).Item("RibaEmessa")
            End If

            rp = 0

            ' The new row's index is the row count read just before Rows.Add. With three rows
            ' present, rp is 3 and the cell writes below land on the appended row. This holds only
            ' while the grid has no new-row placeholder (AllowUserToAddRows off).
            rp = dgRatePagamenti.RowCount
            dgRatePagamenti.Rows.Add()

            ' The document ID cell takes the intIDDoc argument rather than a value from the data
            ' row.
            dgRatePagamenti.Item("dgIDPagamento", rp).Value = intIDPagamento
            dgRatePagamenti.Item("dgIDDocumento", rp).Value = intIDDoc
            dgRatePagamenti.Item("dgIDModPagamento", rp).Value = intIDModPagamento


            ' Dates go into the cells as the text built above, not as Date values.
            dgRatePagamenti.Item("dgDataRata", rp).Value = dRata
            dgRatePagamenti.Item("dgImportoRata", rp).Value = nImportoRata
            dgRatePagamenti.Item("dgDescrizionePagamento", rp).Value = cDescrPag

            ' Check-box columns receive plain Booleans, including the DBNull-defaulted ones.
            dgRatePagamenti.Item("dgSaldato", rp).Value = Saldato
            dgRatePagamenti.Item("dgEntrata", rp).Value = Entrata
            dgRatePagamenti.Item("dgUscita", rp).Value = Uscita
            dgRatePagamenti.Item("dgAcconto", rp).Value = Acconto

            dgRatePagamenti.Item("dgTipoDocumento", rp).Value = intTipoDocumento
            dgRatePagamenti.Item("dgDescrizioneDoc", rp).Value = sDescrizioneDoc
            dgRatePagamenti.Item("dgNumeroDocumento", rp).Value = sNumeroDocumento
            dgRatePagamenti.Item("dgImportoDocumento", rp).Value = nImportoDocumento
            dgRatePagamenti.Item("dgIDAnagrafica", rp).Value = intIDAnagrafica
            dgRatePagamenti.Item("dgIDFornitore", rp).Value = intIDFornitore


            dgRatePagamenti.Item("dgRagSociale", rp).Value = nomCliente
            dgRatePagamenti.Item("dgDataFattura", rp).Value = dDataFattura
            dgRatePagamenti.Item("dgAccreditoInConto", rp).Value = AccreditoIn

            dgRatePagamenti.Item("dgDataPagamento", rp).Value = dDataPag

            dgRatePagamenti.Item("dgTipoConto", rp).Value = intIDTipoconto
            dgRatePagamenti.Item("dgBloccato", rp).Value = Bloccato
            dgRatePagamenti.Item("dgImportoSaldato", rp).Value = nImportoSaldato
            dgRatePagamenti.Item("dgImportoResiduo", rp).Value = nImportoResiduo
            dgRatePagamenti.Item("dgIDBancaNominativo", rp).Value = intIDBancaNominativo
            dgRatePagamenti.Item("dgIDBancaAzienda", rp).Value = intIDBancaAzienda
            dgRatePagamenti.Item("dgDescrBancaAzienda", rp).Value = sDescrBancaAzienda
            dgRatePagamenti.Item("dgDescrbancaNominativo", rp).Value = sDescrbancaNominativo
            dgRatePagamenti.Item("dgNote", rp).Value = sNote
            dgRatePagamenti.Item("dgTipoPagamento", rp).Value = sTipoPagamento
            dgRatePagamenti.Item("ColAssegnoIncassato", rp).Value = AssegnoIncassato
            dgRatePagamenti.Item("ColDataVersAssegni", rp).Value = DataVersAssegni
            dgRatePagamenti.Item("colRibaEmessa", rp).Value = RibaEmessa


            rp = rp + 1

        Next
    End Sub

    ''' <summary>
    ''' Focus pairs: each GotFocus passes its control to YellowColor and the matching LostFocus to
    ''' WhiteColor. Each control's colour changes only on its own two events.
    ''' </summary>
    Private Sub cmbListino_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbListino.GotFocus
        YellowColor(cmbListino)
    End Sub

    Private Sub cmbListino_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbListino.LostFocus
        WhiteColor(cmbListino)
    End Sub
    Private Sub txtNumDoc_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumDoc.GotFocus
        YellowColor(txtNumDoc)
    End Sub

    ''' <summary>
    ''' Unlike the other fields, txtNumDoc is reset straight to GhostWhite instead of going through
    ''' WhiteColor.
    ''' </summary>
    Private Sub txtNumDoc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumDoc.LostFocus
        txtNumDoc.BackColor = Color.GhostWhite

    End Sub

    Private Sub txtCodArticolo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodArticolo.GotFocus
        YellowColor(txtCodArticolo)
    End Sub

    Private Sub txtCodArticolo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodArticolo.LostFocus
        WhiteColor(txtCodArticolo)

    End Sub


    Private Sub txtCodMultiplo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodMultiplo.GotFocus
        YellowColor(txtCodMultiplo)
    End Sub

    Private Sub txtCodMultiplo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodMultiplo.LostFocus
        WhiteColor(txtCodMultiplo)
    End Sub


    Private Sub txtBarcode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBarcode.GotFocus
        YellowColor(txtBarcode)
    End Sub

    ''' <summary>
    ''' Besides restoring the colour, leaving the barcode field with no text hides lblMsgBarcode. If
    ''' text is present, the label keeps whatever visibility it had.
    ''' </summary>
    Private Sub txtBarcode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBarcode.LostFocus
        WhiteColor(txtBarcode)
        If Len2(txtBarcode.Text) = 0 Then
            lblMsgBarcode.Visible = False
        End If


    End Sub


    Private Sub txtQta_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQta.GotFocus
        YellowColor(txtQta)
    End Sub

    ''' <summary>
    ''' Rewrites the quantity each time focus leaves. A dot becomes a comma; a lone comma, a lone
    ''' minus sign or an empty field gives 0; anything else goes through CSng. Text CSng cannot
    ''' parse, such as letters, also gives 0.
    ''' </summary>
    Private Sub txtQta_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQta.LostFocus
        WhiteColor(txtQta)

        ' The dot is swapped for a comma before parsing. Under a culture whose decimal separator
        ' is the comma, 2.50 becomes 2,50 and parses as 2.5. A dot meant as a thousands mark is
        ' treated the same way, so 1.000 becomes 1,000 and is read as 1.
        txtQta.Text = txtQta.Text.Replace(".", ",")

        Dim fQta As Single

        ' A lone comma or minus sign is a partial entry CSng cannot parse, so both map to 0 before
        ' any conversion is tried.
        If Len2(txtQta.Text) <> 0 Then
            If txtQta.Text = "," Then
                fQta = 0
            ElseIf txtQta.Text = "-" Then
                fQta = 0
            Else
                ' CSng parses with the current culture's separators, which is why the dot-to-comma
                ' swap above comes first.
                Try
                    fQta = CSng(txtQta.Text)
                Catch ex As InvalidCastException
                    fQta = 0
                End Try
            End If
        Else
            fQta = 0
        End If

        ' Assigning the Single back to Text formats it with the current culture. An entry of 2,50
        ' comes back as 2,5, and an empty field shows 0.
        txtQta.Text = fQta

    End Sub

    Private Sub txtPercRitAcconto_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPercRitAcconto.GotFocus
        YellowColor(txtPercRitAcconto)
    End Sub

    Private Sub txtPercRitAcconto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPercRitAcconto.LostFocus
        WhiteColor(txtPercRitAcconto)

    End Sub

    Private Sub txtPercRitAccSuImp_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPercRitAccSuImp.GotFocus
        YellowColor(txtPercRitAccSuImp)
    End Sub

    Private Sub txtCodNazione_Committente_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        YellowColor(txtCodNazione_Committente)
    End Sub

    Private Sub txtCodNazione_Committente_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        WhiteColor(txtCodNazione_Committente)
    End Sub
    Private Sub txtCodiceDestinatario_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        YellowColor(txtCodiceDestinatario)
    End Sub

    Private Sub txtCodiceDestinatario_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        WhiteColor(txtCodiceDestinatario)
    End Sub
    Private Sub txtPEC_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        YellowColor(txtPEC)
    End Sub

    Private Sub txtPEC_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        WhiteColor(txtPEC)
    End Sub
    Private Sub txtIndirizzo_D_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIndirizzo_D.GotFocus
        YellowColor(txtIndirizzo_D)
    End Sub

    Private Sub txtIndirizzo_D_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIndirizzo_D.LostFocus
        WhiteColor(txtIndirizzo_D)

    End Sub
    Private Sub txtCittà_D_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCittà_D.GotFocus
        YellowColor(txtCittà_D)
    End Sub

    Private Sub txtCittà_D_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCittà_D.LostFocus
        WhiteColor(txtCittà_D)
    End Sub

    Private Sub txtProvincia_D_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProvincia_D.GotFocus
        YellowColor(txtProvincia_D)
    End Sub

    Private Sub txtProvincia_D_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProvincia_D.LostFocus
        WhiteColor(txtProvincia_D)
    End Sub
    Private Sub txtCap_D_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCap_D.GotFocus
        YellowColor(txtCap_D)
    End Sub

    Private Sub txtCap_D_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCap_D.LostFocus
        WhiteColor(txtCap_D)
    End Sub
    Private Sub txtPIVA_D_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPIVA_D.GotFocus
        YellowColor(txtPIVA_D)
    End Sub

    Private Sub txtPIVA_D_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPIVA_D.LostFocus
        WhiteColor(txtPIVA_D)
    End Sub
    Private Sub txtCF_D_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCF_D.GotFocus
        YellowColor(txtCF_D)
    End Sub

    Private Sub txtCF_D_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCF_D.LostFocus
        WhiteColor(txtCF_D)
    End Sub
    Private Sub txtRagSociale_D2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRagSociale_D2.GotFocus
        YellowColor(txtRagSociale_D2)
    End Sub

    Private Sub txtRagSociale_D2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRagSociale_D2.LostFocus
        WhiteColor(txtRagSociale_D2)
    End Sub
    Private Sub txtIndirizzo_D2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIndirizzo_D2.GotFocus
        YellowColor(txtIndirizzo_D2)
    End Sub

    Private Sub txtIndirizzo_D2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIndirizzo_D2.LostFocus
        WhiteColor(txtIndirizzo_D2)
    End Sub
    Private Sub txtCittà_D2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCittà_D2.GotFocus
        YellowColor(txtCittà_D2)
    End Sub

    Private Sub txtCittà_D2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCittà_D2.LostFocus
        WhiteColor(txtCittà_D2)
    End Sub

    Private Sub txtProvincia_D2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProvincia_D2.GotFocus
        YellowColor(txtProvincia_D2)
    End Sub

    Private Sub txtProvincia_D2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProvincia_D2.LostFocus
        WhiteColor(txtProvincia_D2)
    End Sub
    Private Sub txtCap_D2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCap_D2.GotFocus
        YellowColor(txtCap_D2)
    End Sub

    Private Sub txtCap_D2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCap_D2.LostFocus
        WhiteColor(txtCap_D2)
    End Sub
    Private Sub cmbAMezzo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAMezzo.GotFocus
        YellowColor(cmbAMezzo)
    End Sub

    Private Sub cmbAMezzo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAMezzo.LostFocus
        WhiteColor(cmbAMezzo)
    End Sub

    Private Sub cmbCausale_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCausale.GotFocus
        YellowColor(cmbCausale)
    End Sub

    Private Sub cmbCausale_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCausale.LostFocus
        WhiteColor(cmbCausale)
    End Sub


    Private Sub txtOraTrasporto_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOraTrasporto.GotFocus
        YellowColor(txtOraTrasporto)
    End Sub

    Private Sub txtOraTrasporto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOraTrasporto.LostFocus
        WhiteColor(txtOraTrasporto)
    End Sub

    Private Sub cmbPorto_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPorto.GotFocus
        YellowColor(cmbPorto)
    End Sub

    Private Sub cmbPorto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPorto.LostFocus
        WhiteColor(cmbPorto)
    End Sub

    Private Sub cmbAspetto_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAspetto.GotFocus
        YellowColor(cmbAspetto)
    End Sub

    Private Sub cmbAspetto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAspetto.LostFocus
        WhiteColor(cmbAspetto)
    End Sub

    Private Sub txtNumColli_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumColli.GotFocus
        YellowColor(txtNumColli)
    End Sub

    Private Sub txtNumColli_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumColli.LostFocus
        WhiteColor(txtNumColli)

    End Sub

    Private Sub txtPeso_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPeso.GotFocus
        YellowColor(txtPeso)
    End Sub

    Private Sub txtPeso_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPeso.LostFocus
        WhiteColor(txtPeso)

    End Sub

    Private Sub txtNoteGeneriche_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNoteGeneriche.GotFocus
        YellowColor(txtNoteGeneriche)
    End Sub

    Private Sub txtNoteGeneriche_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNoteGeneriche.LostFocus
        WhiteColor(txtNoteGeneriche)

    End Sub

    Private Sub cmbNotePieDiPagina_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNotePieDiPagina.GotFocus
        YellowColor(cmbNotePieDiPagina)

    End Sub

    Private Sub cmbNotePieDiPagina_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNotePieDiPagina.LostFocus
        WhiteColor(cmbNotePieDiPagina)

    End Sub
    Private Sub cmbPagamento_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPagamento.GotFocus
        YellowColor(cmbPagamento)
    End Sub

    Private Sub cmbPagamento_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPagamento.LostFocus
        WhiteColor(cmbPagamento)
    End Sub

    ''' <summary>
    ''' Opens the customer picker for the current document type. If a customer is chosen, it loads
    ''' that customer's data, adds the default payments and enables the customer-related controls.
    ''' </summary>
    Private Sub btnClienti_Click(sender As Object, e As EventArgs) Handles btnClienti.Click
        ' Any exception from the picker, the data load or the payment step is caught and its
        ' message shown. The form keeps whatever changes were made before the failure.
        Try
            ' intElementoSel carries the picker's result. Clearing it first stops a selection left
            ' from an earlier pick being taken as new; after the call, 0 means nothing was chosen.
            intElementoSel = 0
            ' The form itself and intTipoDocumento are handed to the picker, so the list it shows
            ' is tied to this window's current document type.
            visElencoNominativiPerDoc(Me, intTipoDocumento, 0)

            ' The name is read and trimmed after the picker returns, so it reflects what the field
            ' holds at that point.
            Dim NomeInMod As String = Trim(txtNomInModifica.Text)
            If intElementoSel = 0 Or intElementoSel = 0 Then

                ' With no selection, the name field keeps its trimmed text. A blank or spaces-only
                ' name is cleared by assigning Nothing, which a TextBox shows as empty.
                If Len2(NomeInMod) = 0 Then
                    txtNomInModifica.Text = Nothing
                Else
                    txtNomInModifica.Text = NomeInMod
                End If
            Else
                ' Customer data is loaded before InserisciPagamentiPredefinitiAutom runs, so the
                ' default payments are added only after the customer fields are filled.
                FiltraDatiCliente(intElementoSel)

                Call InserisciPagamentiPredefinitiAutom()
            End If
            ' These controls are only ever enabled or shown here, never disabled or hidden. When
            ' nothing is chosen they keep their previous state, so a cancelled pick after a
            ' successful one leaves them active.
            If intElementoSel <> 0 Then
                btnArticoliCLiente.Enabled = True
                LinkAltriIndirizzi.Visible = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
