Partial Public Class Form_Movimenti
    Inherits System.Windows.Forms.Form

End Class
