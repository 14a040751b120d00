'安定計算結果 (cinf.kijyun = 0, 部分係数法): Dialog11 と同じ CAL_ANZ.DAT を同じ形で表示し、
'常時/地震時 を 永続状態/変動状態 と呼ぶ (Form1 の Opt_0101_CheckedChanged と同じ)
Public Class Dialog10
    Inherits Dialog11

    Public Sub New()
        MyBase.New()
        Opt_1003.Text = Opt_1003.Text.Replace("地震時", "変動状態")
        Opt_1004.Text = Opt_1004.Text.Replace("地震時", "変動状態")
        Label3.Text = Label3.Text.Replace("常時", "永続状態")
    End Sub

    ' set_ans が荷重ケース名を書くたびに呼び替える
    Private Sub Label3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.TextChanged
        Label3.Text = Label3.Text.Replace("常時", "永続状態").Replace("地震時", "変動状態")
    End Sub
End Class
