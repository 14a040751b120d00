Public Class Dialog6
    Inherits System.Windows.Forms.Form
End Class
