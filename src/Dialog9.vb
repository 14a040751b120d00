Public Class Dialog9
    Inherits System.Windows.Forms.Form
End Class
