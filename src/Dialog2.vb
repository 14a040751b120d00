''' <summary>
''' Copies the two ground-surface slopes cthk.n_keisya and cthk.g_keisya into two boxes on load. OK
''' writes them back through Val, where empty or non-numeric text becomes 0, and returns OK. Cancel
''' returns Cancel and changes nothing.
''' </summary>
Public Class Dialog2
    '地表面の傾斜 (cthk) の入力: OK で書き込み、キャンセル・閉じるは Cancel を返す

    Private Sub Dialog2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Txt_0101.Text = cthk.n_keisya
        Txt_0102.Text = cthk.g_keisya
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        cthk.n_keisya = Val(Txt_0101.Text)
        cthk.g_keisya = Val(Txt_0102.Text)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
