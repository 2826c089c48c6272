Imports System.Drawing.Drawing2D

''' <summary>
''' A TabControl that draws dark grey text and turns on double buffering to reduce repaint flicker.
''' </summary>
Public Class DynamicTabControl : Inherits TabControl

    Public Sub New()
        ForeColor = Drawing.Color.FromArgb(64, 64, 64)
        DoubleBuffered = True
    End Sub
End Class
