'土圧作用: 片側 k の土層 (0 前面側 ckjb.x, 1 背面側 ckjb.x + ckjb.b。Dialog7 が k = 1)
'層 j は節点 d_pnt(k).yd(j) (上限) から yd(j + 1) (下限) まで、土質は cdjk(k).No(j)。
'最後の節点は改良体の下端 ckjb.d (knt_dtpnt_disp と同じ)。層は最大14 (節点15)。
Public Class Dialog6
    ''' <summary>
    ''' 0 is the front side and 1 the back. It picks d_pnt(k), cdjk(k) and the x offset k × ckjb.b.
    ''' </summary>
    Protected k As Integer

    Public Sub New(Optional ByVal side As Integer = 0)
        InitializeComponent()
        k = side
    End Sub

    '値は文字列で入れる (Mono は数値のセルに打った文字を数値に変換し、変換できないと元に戻す)
    Private Sub Dialog6_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Nd nodes give Nd - 1 rows, so Nd 4 gives rows 0 to 2 and Nd 0 gives none.
        For j = 0 To d_pnt(k).Nd - 2
            With cdjk(k).No(j)
                DataGridView1.Rows.Add(New String() {d_pnt(k).yd(j), "", .kuutyuu, .suityuu, .dsw, .n_masatu, .nentyaku, .n_koubai})
            End With
        Next
        Call kagen_disp()
    End Sub

    '下限 = 次の層の上限 (最後の層は ckjb.d)
    Private Sub kagen_disp() Handles DataGridView1.CellEndEdit, DataGridView1.RowsAdded, DataGridView1.RowsRemoved
        Dim n As Integer = DataGridView1.Rows.Count
        For j = 0 To n - 1
            ' Tops 0, -3 and -7 with ckjb.d = -10 give bottoms -3, -7 and -10.
            DataGridView1.Rows(j).Cells(1).Value = If(j < n - 1, Val(DataGridView1.Rows(j + 1).Cells(0).FormattedValue), ckjb.d)
        Next
        ' Adding stops at 14 rows, which is the 15-node limit.
        Add_Button.Enabled = n < 14
    End Sub

    Private Sub Add_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Add_Button.Click
        DataGridView1.Rows.Add()
    End Sub

    Private Sub Del_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Del_Button.Click
        If DataGridView1.CurrentRow IsNot Nothing Then DataGridView1.Rows.Remove(DataGridView1.CurrentRow)
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Commits the cell being edited so that its text is read.
        DataGridView1.EndEdit()
        Dim n As Integer = DataGridView1.Rows.Count
        ' n rows give n + 1 nodes, and no rows give Nd 0.
        d_pnt(k).Nd = If(n > 0, n + 1, 0)
        d_pnt(k).xd(n) = ckjb.x + k * ckjb.b
        d_pnt(k).yd(n) = ckjb.d
        ' The loop runs upward so that yd(j + 1) is already written when it becomes the kagen of
        ' layer j.
        For j = n - 1 To 0 Step -1
            Dim c As DataGridViewCellCollection = DataGridView1.Rows(j).Cells
            d_pnt(k).xd(j) = d_pnt(k).xd(n)
            d_pnt(k).yd(j) = Val(c(0).FormattedValue)
            With cdjk(k).No(j)
                .jyougen = d_pnt(k).yd(j)
                .kagen = d_pnt(k).yd(j + 1)
                .kuutyuu = Val(c(2).FormattedValue)
                .suityuu = Val(c(3).FormattedValue)
                .dsw = Val(c(4).FormattedValue)
                .n_masatu = Val(c(5).FormattedValue)
                .nentyaku = Val(c(6).FormattedValue)
                .n_koubai = Val(c(7).FormattedValue)
            End With
        Next
        ' There is no Close here, because setting DialogResult ends a form shown with ShowDialog.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
End Class
