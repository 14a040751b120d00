''' <summary>
''' 壁体ブロック (Tp 2, 3 ケーソン / 5 必要幅付き型枠 / 8 スパンブロック) の追加・編集。
''' mode 0 は空きｽﾛｯﾄ body_no への追加、mode 1 はﾌﾞﾛｯｸ body_no の編集。OK でだけ書き込む。
''' </summary>
Public Class Dialog5
    ''' <summary>
    ''' 0 adds into the empty slot body_no and 1 edits it. Only the Blk_Name step in OK depends on
    ''' this value.
    ''' </summary>
    Dim md As Integer
    ' Cmb_Tp の項目順のﾌﾞﾛｯｸ種類 (8 はスパンブロックがある時だけ項目に加える)
    Dim tps() As Integer = {2, 3, 5, 8}

    Public Sub New(ByVal mode As Integer)
        InitializeComponent()
        md = mode
    End Sub

    Private Sub Dialog5_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        ' The fourth item exists only when there are span blocks, so index 3, and with it tps(3) =
        ' 8, can be chosen only then.
        If N_Sh_Blk > 0 Then Cmb_Tp.Items.Add("スパンブロック")
        For i = 0 To N_Sh_Blk - 1
            Cmb_Shb.Items.Add(Sh_Blk(i).Bn)
        Next
        ' IndexOf gives -1 for a new slot's Tp -1, and Math.Max turns that into index 0, so a new
        ' block starts as Tp 2.
        With cbdy.bl(body_no)
            ' 新規 (Tp = -1) はケーソンから
            Cmb_Tp.SelectedIndex = Math.Max(Array.IndexOf(tps, .a.Tp), 0)
            ' 名称・位置・重量はそのﾌﾞﾛｯｸの種類の組から
            If .a.Tp = 5 Then
                put_cmn(.d.Nm, .d.Gx, .d.Gy, .d.wt)
            ElseIf .a.Tp = 8 Then
                put_cmn(.e.Nm, .e.Gx, .e.Gy, .e.wt)
            Else
                ' Tp 2 and 3, and a new slot, take name, position and weights from the a group.
                put_cmn(.a.Nm, .a.Gx, .a.Gy, .a.wt)
            End If
            ' Swa is 1-based, while the combo index is 0-based.
            Cmb_ASwa.SelectedIndex = .a.Swa - 1
            put_arr(.a.h, Txt_Ah0, Txt_Ah1, Txt_Ah2)
            put_arr(.a.b, Txt_Ab0, Txt_Ab1, Txt_Ab2, Txt_Ab3)
            put_arr(.a.S, Txt_AS0, Txt_AS1, Txt_AS2)
            ' nb is clamped to 1 through 8, so a stored 0 shows as 1.
            Nud_Anb.Value = Math.Min(Math.Max(.a.nb, 1), 8)
            put_arr(.a.bs, Txt_Abs0, Txt_Abs1, Txt_Abs2, Txt_Abs3, Txt_Abs4, Txt_Abs5, Txt_Abs6, Txt_Abs7)
            ' 型枠の Swa は 1, 3 以外をテーパーとして描く
            Cmb_DSwa.SelectedIndex = IIf(.d.Swa = 1, 0, IIf(.d.Swa = 3, 2, 1))
            put_arr(.d.h, Txt_Dh0, Txt_Dh1, Txt_Dh2, Txt_Dh3)
            put_arr(.d.b, Txt_Db0, Txt_Db1, Txt_Db2, Txt_Db3)
            put_arr(.d.S, Txt_DS0, Txt_DS1)
            ' ShbNo is the index into both Sh_Blk and the combo items.
            If N_Sh_Blk > 0 Then Cmb_Shb.SelectedIndex = .e.ShbNo
            Chk_RL.Checked = (.e.RLSw <> 0)
        End With
    End Sub

    ''' <summary>
    ''' Fills the shared name, position and six weight boxes from whichever group the block type
    ''' uses.
    ''' </summary>
    Private Sub put_cmn(ByVal Nm As String, ByVal Gx As Double, ByVal Gy As Double, ByVal wt() As Double)
        Txt_Nm.Text = Nm
        Txt_Gx.Text = Gx
        Txt_Gy.Text = Gy
        put_arr(wt, Txt_wt0, Txt_wt1, Txt_wt2, Txt_wt3, Txt_wt4, Txt_wt5)
    End Sub

    ''' <summary>
    ''' Copies v(i) into tb(i) for every box given, so v needs at least as many elements as there
    ''' are boxes.
    ''' </summary>
    Private Sub put_arr(ByVal v() As Double, ByVal ParamArray tb() As TextBox)
        For i As Integer = 0 To tb.Length - 1
            tb(i).Text = v(i)
        Next
    End Sub

    ' 配列を複製し、先頭からテキストボックスの値 (Val) を入れて返す (元の配列は変えない)
    Private Function get_arr(ByVal v() As Double, ByVal ParamArray tb() As TextBox) As Double()
        ' Elements past the last box keep their old values in the clone.
        Dim w() As Double = v.Clone()
        For i As Integer = 0 To tb.Length - 1
            w(i) = Val(tb(i).Text)
        Next
        Return w
    End Function

    ''' <summary>
    ''' Indices 0 and 1 (Tp 2, 3) share group A, index 2 (Tp 5) shows D, and index 3 (Tp 8) shows E.
    ''' </summary>
    Private Sub Cmb_Tp_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Tp.SelectedIndexChanged
        Grp_A.Visible = (Cmb_Tp.SelectedIndex <= 1)
        Grp_D.Visible = (Cmb_Tp.SelectedIndex = 2)
        Grp_E.Visible = (Cmb_Tp.SelectedIndex = 3)
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' 写しに入れてから、ｽﾛｯﾄへ書き込む
        Dim bk As cdm_blk = cbdy.bl(body_no)
        Dim sb As Integer
        ' bk is a structure copy whose arrays are still the slot's own. get_arr returns fresh
        ' arrays, so nothing in the slot changes before the store below.
        bk.a.Tp = tps(Cmb_Tp.SelectedIndex)
        If bk.a.Tp = 5 Then
            bk.d.Nm = Txt_Nm.Text
            bk.d.Gx = Val(Txt_Gx.Text)
            bk.d.Gy = Val(Txt_Gy.Text)
            bk.d.wt = get_arr(bk.d.wt, Txt_wt0, Txt_wt1, Txt_wt2, Txt_wt3, Txt_wt4, Txt_wt5)
            ' On load, any Swa other than 1 or 3 shows as index 1, so saving writes 2. A stored 4
            ' therefore becomes 2.
            bk.d.Swa = Cmb_DSwa.SelectedIndex + 1
            bk.d.h = get_arr(bk.d.h, Txt_Dh0, Txt_Dh1, Txt_Dh2, Txt_Dh3)
            bk.d.b = get_arr(bk.d.b, Txt_Db0, Txt_Db1, Txt_Db2, Txt_Db3)
            bk.d.S = get_arr(bk.d.S, Txt_DS0, Txt_DS1)
        ElseIf bk.a.Tp = 8 Then
            bk.e.Nm = Txt_Nm.Text
            bk.e.Gx = Val(Txt_Gx.Text)
            bk.e.Gy = Val(Txt_Gy.Text)
            bk.e.wt = get_arr(bk.e.wt, Txt_wt0, Txt_wt1, Txt_wt2, Txt_wt3, Txt_wt4, Txt_wt5)
            ' With nothing selected the index is -1, which becomes span block 0.
            sb = Math.Max(Cmb_Shb.SelectedIndex, 0)
            bk.e.ShbNo = sb
            bk.e.RLSw = IIf(Chk_RL.Checked, 1, 0)
            ' 寸法はスパンブロックから、重心 (No の位置) は Gx, Gy からの位置
            bk.e.Bb = Sh_Blk(sb).Bb
            bk.e.Hh = Sh_Blk(sb).Hh
            bk.e.ll = Sh_Blk(sb).ll
            bk.e.vl = Sh_Blk(sb).Vv
            ' Gx 10 with a span-block Gx of 1.5 gives Cx 11.5.
            bk.e.Cx = bk.e.Gx + Sh_Blk(sb).Gx
            bk.e.Cy = bk.e.Gy + Sh_Blk(sb).Gy
        Else
            bk.a.Nm = Txt_Nm.Text
            bk.a.Gx = Val(Txt_Gx.Text)
            bk.a.Gy = Val(Txt_Gy.Text)
            bk.a.wt = get_arr(bk.a.wt, Txt_wt0, Txt_wt1, Txt_wt2, Txt_wt3, Txt_wt4, Txt_wt5)
            bk.a.Swa = Cmb_ASwa.SelectedIndex + 1
            bk.a.h = get_arr(bk.a.h, Txt_Ah0, Txt_Ah1, Txt_Ah2)
            bk.a.b = get_arr(bk.a.b, Txt_Ab0, Txt_Ab1, Txt_Ab2, Txt_Ab3)
            bk.a.S = get_arr(bk.a.S, Txt_AS0, Txt_AS1, Txt_AS2)
            bk.a.nb = Nud_Anb.Value
            bk.a.bs = get_arr(bk.a.bs, Txt_Abs0, Txt_Abs1, Txt_Abs2, Txt_Abs3, Txt_Abs4, Txt_Abs5, Txt_Abs6, Txt_Abs7)
        End If
        ' Writing back the whole structure replaces the slot in one step. blk_point and
        ' blk_mid_pnt take only the index, so they run after it.
        cbdy.bl(body_no) = bk
        blk_point(body_no)
        blk_mid_pnt(body_no)
        ' 新しいﾌﾞﾛｯｸの記号は読込時と同じくｽﾛｯﾄ番号
        If md = 0 Then Blk_Name(body_no) = body_no
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
