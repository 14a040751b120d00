' Stand-in for the web licence server's client (AECLicense2). The server cannot be had here, so
' every call refuses: login1 and logout return -1, lock/Avoid/hms return False, ymd leaves the
' dates empty. It grants no licence.
Namespace AECLicense2
    Public Class Class1
        Public Function login1(ByVal prog As Integer, ByVal code As String, ByVal serial As String, ByVal uid As String, ByVal pass As String, ByVal uname As String, ByVal pcno As String, ByVal mode As Integer) As Integer
            Return -1
        End Function

        Public Sub ymd(ByVal prog As Integer, ByVal code As String, ByVal serial As String, ByVal uid As String, ByVal pass As String, ByVal uname As String, ByRef lmDate As String, ByRef tdDate As String, ByRef modeFlag As Integer)
            lmDate = ""
            tdDate = ""
        End Sub

        Public Function lock(ByVal prog As Integer, ByVal code As String, ByVal serial As String, ByVal uid As String, ByVal pass As String, ByVal uname As String) As Boolean
            Return False
        End Function

        Public Function Avoid(ByVal prog As Integer, ByVal code As String, ByVal serial As String, ByVal uid As String, ByVal pass As String, ByVal uname As String) As Boolean
            Return False
        End Function

        Public Function logout(ByVal prog As Integer, ByVal code As String, ByVal serial As String, ByVal uid As String, ByVal pass As String, ByVal uname As String) As Integer
            Return -1
        End Function

        Public Function hms(ByVal prog As Integer, ByVal code As String, ByVal serial As String, ByVal uid As String, ByVal pass As String, ByVal uname As String, ByRef rest As Long, ByRef msg As String, ByRef modeFlag As Integer) As Boolean
            Return False
        End Function
    End Class
End Namespace
