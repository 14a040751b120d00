'土圧作用 背面側: Dialog6 の側 1
Public Class Dialog7
    Inherits Dialog6

    Public Sub New()
        MyBase.New(1)
        Me.Text = "土圧作用（背面側）"
    End Sub
End Class
