Public Class Dialog10
    Inherits Dialog11
End Class
