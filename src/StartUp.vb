Option Strict Off
Option Explicit On

Module StartUp
    '   プログラムの開始
    Public Sub Main()
        ' The executable's folder is stored in CDMB_PATH and then made the current directory, so
        ' relative file paths used later resolve beside the program.
        CDMB_PATH = My.Application.Info.DirectoryPath
        ' GetNetMode は AECPRO.KEY をカレントフォルダから読む
        ChDir(CDMB_PATH)
        SystemVer = My.Application.Info.Version.ToString(3)
        ' When the registry value is missing, the default "False" applies; stored text that CBool
        ' cannot read as a Boolean throws here.
        g_VerCheckFlag = CBool(GetSetting(ThisApp, "Settings", "VerCheckFlag", "False"))
        ' 起動時に新しいバージョンを確認する: 最新版に更新と同じ AutoVerUp.exe を待つ。3 は AutoVerUp が引き継ぐので終了
        If g_VerCheckFlag Then
            Dim cp As Process = Process.Start("AutoVerUp.exe")
            ' Startup blocks until the updater process ends, because its exit code decides whether
            ' to continue.
            cp.WaitForExit()
            If cp.ExitCode = 3 Then Exit Sub
        End If

        Application.EnableVisualStyles()
        ' The splash is shown without blocking, and DoEvents lets it paint before Form1 is built;
        ' Application.Run then blocks until Form1 closes.
        frmSplash.Show()
        Application.DoEvents()
        Application.Run(My.Forms.Form1)
    End Sub
End Module
