Imports System.Data.SqlClient
Imports System.Text

''' <summary>
''' Shows the latest priced movements of one item for one customer and copies the chosen one back
''' into the form that opened it. Inizializza stores the item, customer, detail row and document
''' type, then runs VisualizzaStorico, which fills the grid and resizes the form to fit its rows.
''' While rows are painted, dgStorico_CellFormatting computes the discounted and VAT-inclusive
''' amounts. The radio buttons either reload with a new row count or switch between the VAT-excluded
''' and VAT-inclusive column pairs. A double-click passes the row's net unit price and three
''' discounts to the owner's ModificaPrezzoDaStorico and closes the dialog.
''' </summary>
Public Class frmStoricoPrzApplicati
    Dim intIDArt As Integer
    Dim intIDCLiente As Integer
    Dim numRigaDettDoc As Integer
    Dim intTipoDoc As Integer
    Dim strCodIva As String
    Dim strDescrAliq As String
    Private NomeFormAttivo As Form

    ''' <summary>
    ''' Every price column shares one style whose decimals come from the program parameters: a
    ''' setting of 3 gives format "N3". Null cells show "0".
    ''' </summary>
    Private Sub frmStoricoPrzApplicati_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = VariabiliGlobali.IconaProgramma()
        Dim cs2 As New DataGridViewCellStyle
        cs2.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular, GraphicsUnit.Point, 0)
        cs2.Format = "N" + Convert.ToString(ModSQL_TabParametri.SQL_intNumDecPrz())
        cs2.NullValue = "0"
        col_PrezzoUnitario.DefaultCellStyle = cs2
        col_PrzUnitarioIvato.DefaultCellStyle = cs2
        col_PrzVenditaScontato.DefaultCellStyle = cs2
        col_PrzScontatoivato.DefaultCellStyle = cs2

        MostraNascondiPrezziIvati()
    End Sub

    ''' <summary>
    ''' The two options sit in the same panel, so exactly one is checked. Each case shows one pair
    ''' of price columns and hides the other pair.
    ''' </summary>
    Sub MostraNascondiPrezziIvati()
        If opzPrzIvaEsclusa.Checked = True Then
            dgStorico.Columns("col_PrzUnitarioIvato").Visible = False
            dgStorico.Columns("col_PrzScontatoivato").Visible = False
            dgStorico.Columns("col_PrezzoUnitario").Visible = True
            dgStorico.Columns("col_PrzVenditaScontato").Visible = True
        Else
            dgStorico.Columns("col_PrzUnitarioIvato").Visible = True
            dgStorico.Columns("col_PrzScontatoivato").Visible = True
            dgStorico.Columns("col_PrezzoUnitario").Visible = False
            dgStorico.Columns("col_PrzVenditaScontato").Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The caller must also set Owner to the same form passed as frm. AggiornaInDatagrid picks the
    ''' cast from frm.Name but calls the method on Me.Owner. The first load always shows the last 3
    ''' prices, matching the option that is checked by default.
    ''' </summary>
    Public Sub Inizializza(ByVal frm As System.Windows.Forms.Form, _intIDArt As Integer, _intIDCLiente As Integer, ByVal intnumRiga As Integer, _intTipoDoc As Integer)
        NomeFormAttivo = frm
        intIDArt = _intIDArt
        intIDCLiente = _intIDCLiente
        intTipoDoc = _intTipoDoc
        numRigaDettDoc = intnumRiga

        dgStorico.AutoGenerateColumns = False
        Call VisualizzaStorico("3")
    End Sub

    ''' <summary>
    ''' The height is the sum of the row heights plus 104 pixels for the option panels, title bar
    ''' and borders. For example, three rows of 22 pixels give a height of 170. The width is kept as
    ''' it is.
    ''' </summary>
    Public Sub RefreshForm()
        Dim altezzaRighe As Integer
        Dim larghezzaForm As Integer

        For Each riga As DataGridViewRow In dgStorico.Rows
            altezzaRighe = altezzaRighe + riga.Height
        Next

        larghezzaForm = Me.Width
        Me.Size = New Size(larghezzaForm, altezzaRighe + 104)
    End Sub

    Private Sub dgStorico_DoubleClick(sender As Object, e As EventArgs) Handles dgStorico.DoubleClick
        Call AggiornaInDatagrid()
    End Sub

    ''' <summary>
    ''' The copied price always comes from col_PrezzoUnitario, the VAT-excluded list price before
    ''' discounts, whichever display option is chosen. The owner applies the three discounts itself
    ''' to the detail row stored by Inizializza.
    ''' </summary>
    Public Sub AggiornaInDatagrid()
        If dgStorico.Rows.Count = 0 Then Exit Sub
        Dim numRigaDaAggiornare As Integer = dgStorico.CurrentRow.Index
        Dim PrzUnitDaStorico As Decimal = dgStorico.Item("col_PrezzoUnitario", numRigaDaAggiornare).Value.ToString
        Dim ScontoVal1 As Decimal = dgStorico.Rows(numRigaDaAggiornare).Cells("col_Sconto1").Value
        Dim ScontoVal2 As Decimal = dgStorico.Rows(numRigaDaAggiornare).Cells("col_Sconto2").Value
        Dim ScontoVal3 As Decimal = dgStorico.Rows(numRigaDaAggiornare).Cells("col_Sconto3").Value

        ' The target is chosen by the name of the calling form. An unlisted name, or
        ' "VBTouch_Screen", copies nothing, and the dialog still closes.
        Select Case NomeFormAttivo.Name
            Case "Form_Documenti"
                DirectCast(Me.Owner, Form_Documenti).ModificaPrezzoDaStorico(PrzUnitDaStorico, Me.numRigaDettDoc, ScontoVal1, ScontoVal2, ScontoVal3)

            Case "FormSkIntervento"
                DirectCast(Me.Owner, FormSkIntervento).ModificaPrezzoDaStorico(PrzUnitDaStorico, Me.numRigaDettDoc, ScontoVal1, ScontoVal2, ScontoVal3)

            Case "frmArtSottoscortaPerOrdine"
                DirectCast(Me.Owner, frmArtSottoscortaPerOrdine).ModificaPrezzoDaStorico(PrzUnitDaStorico, Me.numRigaDettDoc, ScontoVal1, ScontoVal2, ScontoVal3)

            Case "VBTouch_Screen"

        End Select

        Me.Close()
    End Sub

    Private Sub opzUltimi3_Click(sender As Object, e As EventArgs) Handles opzUltimi3.Click
        VisualizzaStorico("3")
    End Sub

    Private Sub opzUltimi5_Click(sender As Object, e As EventArgs) Handles opzUltimi5.Click
        VisualizzaStorico("5")
    End Sub

    Private Sub opzTuttiGliSconti_Click(sender As Object, e As EventArgs) Handles opzUltimi10.Click
        VisualizzaStorico("10")
    End Sub

    Public Sub VisualizzaStorico(ByVal strNumRighe As String)
        Dim sCriterio As New StringBuilder()
        Dim StrSql As String
        Dim strTipoMovimentoFiltro As String
        Dim numRighe As Integer

        ' Document types 4, 10 and 11 read CARICO movements. All other types read SCARICO.
        If intTipoDoc = 4 Or intTipoDoc = 11 Or intTipoDoc = 10 Then
            strTipoMovimentoFiltro = "CARICO"
        Else
            strTipoMovimentoFiltro = "SCARICO"
        End If

        If strNumRighe <> Nothing Then
            numRighe = Convert.ToInt32(strNumRighe)

            StrSql = "SELECT TOP (@NumRighe) " & "*" & _
                " FROM MovimentazioneArticoli" & _
                " WHERE IDAzienda = @IDAzienda" & _
                " AND IDAnagrafica = @IDAnagrafica" & _
                " AND TipoMovimento = @TipoMovimento" & _
                " AND IDArticolo = @IDArticolo" & _
                " AND PrezzoUnitario <> 0 " & _
                sCriterio.ToString.Substring(0) & _
                " ORDER BY DataOperazione DESC"

        End If

        Dim sqlConnectionI As New SqlConnection(strConnServer)
        Dim sCmd As New SqlDataAdapter(StrSql, sqlConnectionI)
        Dim ds As New DataSet

        ' The company, customer and item ids are passed as strings. The row count is passed as an
        ' integer, which TOP needs.
        sCmd.SelectCommand.Parameters.AddWithValue("@NumRighe", numRighe)
        sCmd.SelectCommand.Parameters.AddWithValue("@IDAzienda", CStr(VariabiliGlobali.intIDAziendaCorrente))
        sCmd.SelectCommand.Parameters.AddWithValue("@IDAnagrafica", CStr(intIDCLiente))
        sCmd.SelectCommand.Parameters.AddWithValue("@TipoMovimento", strTipoMovimentoFiltro)
        sCmd.SelectCommand.Parameters.AddWithValue("@IDArticolo", CStr(intIDArt))

        sqlConnectionI.Open()
        sCmd.Fill(ds, "MovimentazioneArticoli")
        sqlConnectionI.Close()

        ' Columns are not generated automatically, so only the grid columns defined in the form,
        ' matched through DataPropertyName, show the DataSet fields.
        dgStorico.AutoGenerateColumns = False
        dgStorico.DataSource = ds
        dgStorico.DataMember = "MovimentazioneArticoli"

        RefreshForm()
    End Sub

    ''' <summary>
    ''' The two discounted columns have no DataPropertyName, so their values are computed here from
    ''' the row's bound price, discounts and VAT rate each time a cell of the row is formatted.
    ''' Header cells (index -1) are skipped. Any exception is swallowed, which leaves the cell as it
    ''' was.
    ''' </summary>
    Private Sub dgStorico_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dgStorico.CellFormatting
        Try
            Dim rowIndex As Integer = e.RowIndex

            If rowIndex >= 0 Then
                Dim przUnitIvaEscl As Decimal = dgStorico.Rows(rowIndex).Cells("col_PrezzoUnitario").Value
                Dim ScontoVal1 As Decimal = dgStorico.Rows(rowIndex).Cells("col_Sconto1").Value
                Dim ScontoVal2 As Decimal = dgStorico.Rows(rowIndex).Cells("col_Sconto2").Value
                Dim ScontoVal3 As Decimal = dgStorico.Rows(rowIndex).Cells("col_Sconto3").Value
                Dim AliquotaIva As Decimal = dgStorico.Rows(rowIndex).Cells("col_AliqIva").Value
                Dim przUnitIvato As Decimal
                Dim przVenditaScontato As Decimal
                Dim imptIVA As Decimal

                przVenditaScontato = CalcPrzScontato(przUnitIvaEscl, Convert.ToSingle(ScontoVal1), Convert.ToSingle(ScontoVal2), Convert.ToSingle(ScontoVal3))
                dgStorico.Rows(rowIndex).Cells("col_PrzVenditaScontato").Value = przVenditaScontato

                ' For example, a price of 100 with a 22% rate gives 22 of VAT, so 122 is written.
                imptIVA = (przVenditaScontato * AliquotaIva) / 100
                przUnitIvato = przVenditaScontato + imptIVA
                dgStorico.Rows(rowIndex).Cells("col_PrzScontatoivato").Value = przUnitIvato

            Else
                e.FormattingApplied = True
            End If

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Each discount applies to the price left after the previous one, so discounts are not added
    ''' together. For example, 100 with 10%, 5% and 0% gives 90, then 85.5, then 85.5, not 85. A
    ''' discount of zero leaves the price unchanged.
    ''' </summary>
    Public Function CalcPrzScontato(ByVal przListinoCostruttore As Decimal, ByVal valSc1 As Single, valsc2 As Single, valsc3 As Single) As Decimal
        Dim przDopoSconto1 As Decimal
        Dim przDopoSconto2 As Decimal

        '***********************************************************
        '***  Applica gli Sconti, uno di seguito all'altro(cumulativi)
        '***********************************************************
        przDopoSconto1 = przListinoCostruttore - (przListinoCostruttore * Convert.ToDecimal(valSc1) / 100)
        przDopoSconto2 = przDopoSconto1 - (przDopoSconto1 * Convert.ToDecimal(valsc2) / 100)
        Return przDopoSconto2 - (przDopoSconto2 * Convert.ToDecimal(valsc3) / 100)
    End Function

    ''' <summary>
    ''' Both option handlers call the same routine, which reads the checked state directly. This
    ''' makes it irrelevant which option was clicked.
    ''' </summary>
    Private Sub opzPrzIvaEsclusa_Click(sender As Object, e As EventArgs) Handles opzPrzIvaEsclusa.Click
        MostraNascondiPrezziIvati()
    End Sub

    Private Sub opzImportiIvati_Click(sender As Object, e As EventArgs) Handles opzImportiIvati.Click
        MostraNascondiPrezziIvati()
    End Sub
End Class
