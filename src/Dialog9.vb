Imports System.Text
'オプション: プログラムの定数 ccst を編集し、CDM_DAT.CST (input_data が読む12行) に書く
'nk と en は input_data が読んだ後 0 にするので編集しない
Public Class Dialog9

    Private Sub Dialog9_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' nm and v are parallel: row i shows nm(i) and v(i), with eleven rows in all.
        Dim nm() As String = {"h_masatu", "n_houkai(0)", "n_houkai(1)", "atumitu", "seisi", "mds", "s_maru", "rw", "lw", "n_pit", "marume"}
        Dim v() As Double = {ccst.h_masatu, ccst.n_houkai(0), ccst.n_houkai(1), ccst.atumitu, ccst.seisi, ccst.mds, ccst.s_maru, ccst.rw, ccst.lw, ccst.n_pit, ccst.marume}
        For i = 0 To 10
            DataGridView1.Rows.Add(nm(i), CStr(v(i)))   '文字列で (Dialog6 と同じ)
        Next
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' v(10) holds eleven values, indices 0 to 10, one per row in load order.
        Dim v(10) As Double
        DataGridView1.EndEdit()
        For i = 0 To 10
            v(i) = Val(DataGridView1.Rows(i).Cells(1).FormattedValue)
        Next
        ccst.h_masatu = v(0)
        ccst.n_houkai(0) = v(1)
        ccst.n_houkai(1) = v(2)
        ccst.atumitu = v(3)
        ccst.seisi = v(4)
        ccst.mds = v(5)
        ccst.s_maru = v(6)
        ccst.rw = v(7)
        ccst.lw = v(8)
        ccst.n_pit = v(9)
        ccst.marume = v(10)
        File.WriteAllLines(Path.Combine(CDMB_PATH, "CDM_DAT.CST"), New String() {ccst.h_masatu, ccst.n_houkai(0) & "," & ccst.n_houkai(1), ccst.atumitu, ccst.seisi, ccst.mds, ccst.nk, ccst.s_maru, ccst.rw, ccst.lw, ccst.n_pit, ccst.en, ccst.marume}, Encoding.GetEncoding("shift_jis"))
        ' There is no Close here, because setting DialogResult ends a form shown with ShowDialog.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
End Class
