Public Class Dialog4
    Inherits System.Windows.Forms.Form
End Class
