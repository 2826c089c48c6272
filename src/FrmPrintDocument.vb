''' <summary>
''' Partial class; its designer half sets the 640 by 644 client area and the icon.
''' </summary>
Public Class FrmPrintDocument

    Private Sub FrmPrintDocument_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Static locals keep their values between calls on the same form and start at zero.
        Static posX As Integer
        Static posY As Integer
        Static pageWidth As Double
        Static pageHeight As Double
        ' Title fonts are 18 points and body fonts 12.
        Dim Font18B As New Font("Arial Black", 18)
        Dim Font18La As New Font("Arial", 18, FontStyle.Bold)
        Dim font12B As New Font("Arial", 12, FontStyle.Bold)
        Dim Font12 As New Font("Arial", 12)
        Font18B.Dispose() : Font18La.Dispose() : font12B.Dispose() : Font12.Dispose()
    End Sub
End Class
