''' <summary>
''' Shows one spare part's supplier discounts in a grid and lets the user choose how many rows to
''' load and which price columns to show. A caller passes the article to VisualizzaSconti, which
''' stores it in the two fields. The row-count radio buttons then reload the grid through the same
''' method, using those stored values. The VAT buttons never query again; they only switch which
''' columns are visible.
''' </summary>
Public Class DlgScontiFornitore
    ''' <summary>
    ''' These hold 0 and Nothing until VisualizzaSconti runs, so a row-count button clicked before
    ''' that reloads with those values.
    ''' </summary>
    Dim intIDArt_Selez As Integer
    Dim strDescrizioneArticolo As String

    Private Sub DlgScontiFornitoree_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = VariabiliGlobali.IconaProgramma()
        Dim stileCelleFormatNum As New DataGridViewCellStyle
        stileCelleFormatNum.Font = New Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' SQL_intNumDecPrz sets the decimal places: a value of 2 gives "N2", so 12.5 shows as
        ' 12.50. One style object is shared by all four price columns.
        stileCelleFormatNum.Format = "N" & Convert.ToString(SQL_intNumDecPrz)
        stileCelleFormatNum.NullValue = "0"
        col_PrzListinoCostruttore.DefaultCellStyle = stileCelleFormatNum
        col_PrzListinoCostruttoreIvato.DefaultCellStyle = stileCelleFormatNum
        col_PrzAcqScontato.DefaultCellStyle = stileCelleFormatNum
        col_PrzAcqScontatoIvato.DefaultCellStyle = stileCelleFormatNum

    End Sub

    Private Sub opzUltimiSconti_Click(sender As Object, e As EventArgs) Handles opzUltimi5.Click
        VisualizzaSconti(intIDArt_Selez, strDescrizioneArticolo)
    End Sub

    Private Sub opzTuttiGliSconti_Click(sender As Object, e As EventArgs) Handles opzTuttiGliSconti.Click
        VisualizzaSconti(intIDArt_Selez, strDescrizioneArticolo)
    End Sub

    Private Sub opzUltimi3_Click(sender As Object, e As EventArgs) Handles opzUltimi3.Click
        VisualizzaSconti(intIDArt_Selez, strDescrizioneArticolo)
    End Sub

    Public Sub VisualizzaSconti(intIDArt As Integer, _strDescrArticolo As String)
        intIDArt_Selez = intIDArt
        strDescrizioneArticolo = _strDescrArticolo
        lblArticolo.Text = strDescrizioneArticolo

        ' Nothing requests every row, while "3" or "5" requests only the latest few. The designer
        ' starts with opzUltimi3 checked.
        Dim strNumRecord As String
        If opzTuttiGliSconti.Checked Then
            strNumRecord = Nothing
        ElseIf opzUltimi3.Checked Then
            strNumRecord = "3"
        ElseIf opzUltimi5.Checked Then
            strNumRecord = "5"
        End If

        ' Turned off before binding so the grid shows only the designer's columns, which bind by
        ' DataPropertyName.
        dgElencoSconti.AutoGenerateColumns = False
        dgElencoSconti.DataSource = SQL_DSElencoScontiFornitore(CStr(intIDArt), Nothing, strNumRecord)
        dgElencoSconti.DataMember = "MovimentazioneArticoli"
    End Sub

    Private Sub opzPrzIvaEsclusa_Click(sender As Object, e As EventArgs) Handles opzPrzIvaEsclusa.Click
        MostraNascondiPrezziIvati()
    End Sub

    Private Sub opzImportiIvati_Click(sender As Object, e As EventArgs) Handles opzImportiIvati.Click
        MostraNascondiPrezziIvati()

    End Sub

    ''' <summary>
    ''' Exactly one pair of price columns is visible at a time. The designer's defaults already
    ''' match the VAT-excluded option.
    ''' </summary>
    Sub MostraNascondiPrezziIvati()
        If opzPrzIvaEsclusa.Checked Then
            dgElencoSconti.Columns("col_PrzListinoCostruttoreIvato").Visible = False
            dgElencoSconti.Columns("col_PrzAcqScontatoIvato").Visible = False
            dgElencoSconti.Columns("col_PrzListinoCostruttore").Visible = True
            dgElencoSconti.Columns("col_PrzAcqScontato").Visible = True

        Else
            dgElencoSconti.Columns("col_PrzListinoCostruttoreIvato").Visible = True
            dgElencoSconti.Columns("col_PrzAcqScontatoIvato").Visible = True
            dgElencoSconti.Columns("col_PrzListinoCostruttore").Visible = False
            dgElencoSconti.Columns("col_PrzAcqScontato").Visible = False

        End If

    End Sub

End Class
