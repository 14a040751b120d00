Public Class Dialog7
    Inherits System.Windows.Forms.Form
End Class
