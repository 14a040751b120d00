Public Class Dialog8
    Inherits System.Windows.Forms.Form
End Class
