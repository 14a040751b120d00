'バージョン情報: 名称, バージョン, ライセンスの状態 (表示のみ, ライセンスの状態は変えない)
Public Class frmAbout

    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Lbl_Ver.Text = " Ver" & SystemVer
        ' The status reads unauthenticated when NetMode is negative or SP_MODE is zero or less,
        ' and is followed by the raw values and serial number.
        Lbl_License.Text = If(NetMode < 0 Or SP_MODE <= 0, "ライセンス: 未認証", "ライセンス: 認証済み") & vbCrLf &
            "SP_MODE = " & SP_MODE & "   NetMode = " & NetMode & vbCrLf & "シリアルNo. " & Srial_No
    End Sub
End Class
