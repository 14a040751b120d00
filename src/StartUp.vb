Option Strict Off
Option Explicit On

Module StartUp
    '   プログラムの開始
    Public Sub Main()
        CDMB_PATH = My.Application.Info.DirectoryPath
        ' GetNetMode は AECPRO.KEY をカレントフォルダから読む
        ChDir(CDMB_PATH)
        SystemVer = My.Application.Info.Version.ToString(3)
        g_VerCheckFlag = CBool(GetSetting("Cdmb_win3", "Settings", "VerCheckFlag", "False"))

        Application.EnableVisualStyles()
        frmSplash.Show()
        Application.DoEvents()
        Application.Run(My.Forms.Form1)
    End Sub
End Module
