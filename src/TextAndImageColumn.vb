''' <summary>
''' Colonna di testo che disegna un'immagine a sinistra del testo di ogni cella: l'immagine della
''' cella se impostata (per esempio le frecce dell'andamento vendite del pannello principale),
''' altrimenti quella della colonna (per esempio l'icona "elimina" di ElencoArtPerCLiente).
''' </summary>
Public Class TextAndImageColumn
    Inherits DataGridViewTextBoxColumn

    Private imgColonna As Image

    Public Sub New()
        CellTemplate = New TextAndImageCell()
    End Sub

    ''' <summary>Immagine disegnata nelle celle che non ne hanno una propria.</summary>
    Public Property Image As Image
        Get
            Return imgColonna
        End Get
        Set(value As Image)
            imgColonna = value
            If DataGridView IsNot Nothing Then DataGridView.InvalidateColumn(Index)
        End Set
    End Property

    Public Overrides Function Clone() As Object
        Dim c As TextAndImageColumn = CType(MyBase.Clone(), TextAndImageColumn)
        c.Image = imgColonna
        Return c
    End Function

End Class

''' <summary>
''' Cella di testo con un'immagine a sinistra: il testo è spostato a destra della larghezza
''' dell'immagine e l'immagine è centrata in altezza.
''' </summary>
Public Class TextAndImageCell
    Inherits DataGridViewTextBoxCell

    Private imgCella As Image

    ''' <summary>Immagine della cella; se non impostata vale quella della colonna.</summary>
    Public Property Image As Image
        Get
            If imgCella IsNot Nothing Then Return imgCella
            Dim colonna As TextAndImageColumn = TryCast(OwningColumn, TextAndImageColumn)
            If colonna IsNot Nothing Then Return colonna.Image
            Return Nothing
        End Get
        Set(value As Image)
            imgCella = value
            If DataGridView IsNot Nothing AndAlso RowIndex >= 0 AndAlso ColumnIndex >= 0 Then DataGridView.InvalidateCell(Me)
        End Set
    End Property

    Public Overrides Function Clone() As Object
        Dim c As TextAndImageCell = CType(MyBase.Clone(), TextAndImageCell)
        c.imgCella = imgCella
        Return c
    End Function

    Protected Overrides Sub Paint(graphics As Graphics, clipBounds As Rectangle, cellBounds As Rectangle, rowIndex As Integer,
                                  cellState As DataGridViewElementStates, value As Object, formattedValue As Object, errorText As String,
                                  cellStyle As DataGridViewCellStyle, advancedBorderStyle As DataGridViewAdvancedBorderStyle,
                                  paintParts As DataGridViewPaintParts)
        Dim img As Image = Image
        If img Is Nothing Then
            MyBase.Paint(graphics, clipBounds, cellBounds, rowIndex, cellState, value, formattedValue, errorText, cellStyle, advancedBorderStyle, paintParts)
            Exit Sub
        End If

        Dim spazio As Integer = img.Width + 4
        Dim p As Padding = cellStyle.Padding
        cellStyle.Padding = New Padding(p.Left + spazio, p.Top, p.Right, p.Bottom)
        MyBase.Paint(graphics, clipBounds, cellBounds, rowIndex, cellState, value, formattedValue, errorText, cellStyle, advancedBorderStyle, paintParts)

        If (paintParts And DataGridViewPaintParts.ContentForeground) = DataGridViewPaintParts.ContentForeground Then
            Dim stato As Drawing2D.GraphicsContainer = graphics.BeginContainer()
            graphics.SetClip(cellBounds)
            Dim y As Integer = cellBounds.Top + Math.Max(0, (cellBounds.Height - img.Height) \ 2)
            graphics.DrawImage(img, New Rectangle(cellBounds.Left + p.Left + 2, y, img.Width, Math.Min(img.Height, cellBounds.Height)))
            graphics.EndContainer(stato)
        End If
    End Sub

End Class
