''' <summary>
''' A bare Control subclass that adds no members or behaviour of its own.
''' </summary>
Public Class clsTabView
    Inherits Control

End Class
