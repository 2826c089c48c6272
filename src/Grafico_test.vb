Imports System.Windows.Forms.DataVisualization.Charting
Public Class Grafico_test

    ''' <summary>
    ''' Builds the chart area and series first, then loads the measures with an empty suffix, so the
    ''' ValoreMisura column is read unchanged.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click


        ImpostaGrafico()

        Call leggiMisuraValutaINminuti("")

    End Sub

    Private Sub ImpostaGrafico()

        Dim Valori1X As String = DataGridView1.Columns(0).HeaderText
        Dim Valori1Y As String = DataGridView1.Columns(1).HeaderText


        ' The axis titles end up as the first two column headers of TDBMisuraValuta_Data in upper
        ' case, so c_data becomes C_DATA. The DataGridView1 headers read above are replaced.
        Valori1X = TDBMisuraValuta_Data.Columns(0).HeaderText.ToUpper()
        Valori1Y = TDBMisuraValuta_Data.Columns(1).HeaderText.ToUpper()

        If chart_importazioni.Series.IndexOf("cat1") >= 0 Then chart_importazioni.Series.RemoveAt(chart_importazioni.Series.IndexOf("cat1"))
        If chart_importazioni.ChartAreas.IndexOf("Area1") >= 0 Then chart_importazioni.ChartAreas.RemoveAt(chart_importazioni.ChartAreas.IndexOf("Area1"))

        Dim Area1 As New ChartArea()

        ' Series1 is a line series tied to its area by the name Area1, so the area must carry
        ' exactly that name.
        Dim Series1 As New Series
        Area1.Name = "Area1"
        chart_importazioni.ChartAreas.Add(Area1)

        With Series1
            .Name = "cat1"
            .ChartType = DataVisualization.Charting.SeriesChartType.Line

            .ChartArea = "Area1"

        End With

        With Area1
            .Name = "Area1"

            .AxisX.ArrowStyle = DataVisualization.Charting.AxisArrowStyle.SharpTriangle
            .AxisY.ArrowStyle = DataVisualization.Charting.AxisArrowStyle.SharpTriangle

            .AxisX.MajorGrid.Enabled = True
            .AxisY.MajorGrid.Enabled = True

            .AxisX.MajorTickMark.Enabled = True
            .AxisY.MajorTickMark.Enabled = True

            .AxisX.Title = Valori1X
            .AxisY.Title = Valori1Y

        End With

        chart_importazioni.Series.Add(Series1)

    End Sub

    Private Sub leggiMisuraValutaINminuti(minuti As String, Optional FiltroOggetto As FilterItem = Nothing)


        Dim varsql As String, qSQL As String = "", aggiunta As String = ""

        ' minuti is appended to the column name, so passing 5 selects ValoreMisura5, aliased back
        ' to ValoreMisura so the grid's column name stays the same. Only rows with annullato=0 are
        ' read.
        qSQL = "select dbo.formatoData(c_data) as c_data, Misura, ValoreMisura" & minuti & " as ValoreMisura 
                from " & intestazione_nomeTabella_misuraValoreINminuti & " where annullato=0"

        If FiltroOggetto Is Nothing = False Then
            qSQL = qSQL & aggiunta
        End If

        varsql = qSQL

        popolaDTBMisuraValuta_Data(, varsql)

        'RIPOSIZIONA IL CURSORE
        TDBMisuraValuta_Data.Position = 0

        ' The grid refresh and filter setup come after the cursor is reset, so the grid opens on
        ' the first row.
        aggiornamentoGriglia(Gf_ExtGridMisuraValuta_Data)

        Call ApriFiltriGrigliaMisuraValutaData()

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Applies the grid layout first, then shows the text filter on that same grid.
        Call ImpostaGrigliaDB(GF_ExtGridMisuraValuta_Data, True)
        Call VisualizzaFiltroTestoEstrema(GF_ExtGridMisuraValuta_Data)


    End Sub
End Class
