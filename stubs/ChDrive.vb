' Stand-in for Visual Basic's ChDrive, which throws under Mono for every path. A path with no
' drive letter (as every path is here) is ignored; one with a drive letter goes to the runtime.
Module DriveStandIn
    Public Sub ChDrive(ByVal Drive As String)
        If Drive Is Nothing OrElse Drive.Length < 2 OrElse Drive.Chars(1) <> ":"c Then Exit Sub
        Microsoft.VisualBasic.FileSystem.ChDrive(Drive)
    End Sub
End Module
