Public Class Dialog3
    Inherits System.Windows.Forms.Form

    Public Sub New(ByVal mode As Integer)
    End Sub
End Class
