''' <summary>
''' Filtro di una griglia passato, facoltativo, alla lettura delle misure di Grafico_test; il
''' chiamante controlla solo se è stato passato.
''' </summary>
Public Class FilterItem
End Class
