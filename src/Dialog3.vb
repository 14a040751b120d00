''' <summary>
''' 壁体ブロック (Tp 0 多角形, 1 矩形, 4 背面土) の追加・編集。mode 0 は空きﾌﾞﾛｯｸ body_no への追加、
''' mode 1 はﾌﾞﾛｯｸ body_no の編集。ｺﾋﾟｰを編集し、OK でのみ書き戻す。
''' </summary>
Public Class Dialog3
    Dim md As Integer
    Dim blk As cdm_blk      ' 編集用のｺﾋﾟｰ

    ''' <summary>
    ''' body_no must name the slot before the form is built, because the copy is taken here and
    ''' edits touch only blk until OK.
    ''' </summary>
    Public Sub New(ByVal mode As Integer)
        InitializeComponent()
        md = mode
        blk = blk_copy(cbdy.bl(body_no))
    End Sub

    ''' <summary>
    ''' ﾌﾞﾛｯｸの複写。構造体は値でｺﾋﾟｰされるが配列は共有されるので、配列ごとに複製する。
    ''' </summary>
    Friend Shared Function blk_copy(ByVal s As cdm_blk) As cdm_blk
        ' Every array listed must already exist, since Clone is called on each. s is a ByVal copy,
        ' so replacing its arrays leaves the caller's block untouched.
        With s.a
            .wt = .wt.Clone : .h = .h.Clone : .b = .b.Clone : .l = .l.Clone : .S = .S.Clone : .bs = .bs.Clone : .ls = .ls.Clone
            .Nnm = .Nnm.Clone : .Nst = .Nst.Clone : .ng3 = .ng3.Clone : .ng1 = .ng1.Clone : .ng2 = .ng2.Clone : .xdmy = .xdmy.Clone : .ydmy = .ydmy.Clone
        End With
        With s.d
            .wt = .wt.Clone : .h = .h.Clone : .b = .b.Clone : .l = .l.Clone : .S = .S.Clone : .bs = .bs.Clone : .ls = .ls.Clone
            .Nnm = .Nnm.Clone : .Nst = .Nst.Clone : .ng3 = .ng3.Clone : .ng1 = .ng1.Clone : .ng2 = .ng2.Clone : .xdmy = .xdmy.Clone : .ydmy = .ydmy.Clone
        End With
        s.b.wt = s.b.wt.Clone : s.b.x = s.b.x.Clone : s.b.y = s.b.y.Clone
        s.c.wt = s.c.wt.Clone : s.c.x = s.c.x.Clone : s.c.y = s.c.y.Clone
        s.e.wt = s.e.wt.Clone : s.e.x = s.e.x.Clone : s.e.y = s.e.y.Clone
        s.dmy.wt = s.dmy.wt.Clone : s.dmy.x = s.dmy.x.Clone : s.dmy.y = s.dmy.y.Clone
        Return s
    End Function

    ''' <summary>
    ''' 空きﾌﾞﾛｯｸ。input_data の初期化 (Tp = -1 と 9999 の埋め) と同じ状態。
    ''' </summary>
    Friend Shared Function blk_empty() As cdm_blk
        ' s starts with zeroed fields, and each group's Init runs before any element is written.
        Dim s As cdm_blk
        Dim k2 As Integer
        s.a.Init() : s.b.Init() : s.c.Init() : s.d.Init() : s.e.Init() : s.dmy.Init()
        ' Tp -1 is the value Dialog8 looks for as a free slot.
        s.a.Tp = -1
        s.a.Swa = 1
        ' 9999 fills 8 entries of each a array and all 118 b points, and it is also the coordinate
        ' value that kjb_set leaves out.
        For k2 = 0 To 7
            s.a.Nst(k2) = 9999 : s.a.ng3(k2) = 9999 : s.a.ng1(k2) = 9999 : s.a.ng2(k2) = 9999
        Next
        For k2 = 0 To 117
            s.b.x(k2) = 9999 : s.b.y(k2) = 9999
        Next
        Return s
    End Function

    Private Sub Dialog3_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim tw() As TextBox = {Txt_0311, Txt_0312, Txt_0313, Txt_0314, Txt_0315, Txt_0316}
        Dim i As Integer
        '   形状は追加時のみ選べる
        Gpb_0301.Enabled = (md = 0)
        ' An add shows a rectangle and leaves every other box as designed.
        If md = 0 Then
            Opt_0302.Checked = True
            Exit Sub
        End If
        ' Tp 4 keeps its fields in the c group, while Tp 0 and 1 keep theirs in the b group.
        If blk.a.Tp = 4 Then
            Opt_0303.Checked = True
            Txt_0301.Text = blk.c.Nm
            Txt_0302.Text = blk.c.Gx : Txt_0303.Text = blk.c.Gy
            Txt_0304.Text = blk.c.Bb : Txt_0305.Text = blk.c.Hh : Txt_0306.Text = blk.c.kb
            For i = 0 To 5 : tw(i).Text = blk.c.wt(i) : Next
        Else
            Opt_0301.Checked = (blk.a.Tp = 0)
            Opt_0302.Checked = (blk.a.Tp = 1)
            Txt_0301.Text = blk.b.Nm
            Txt_0302.Text = blk.b.Gx : Txt_0303.Text = blk.b.Gy
            '   矩形: x(0) 幅, y(0) 高さ  多角形: 基準点からの頂点
            If blk.a.Tp = 1 Then
                Txt_0304.Text = blk.b.x(0) : Txt_0305.Text = blk.b.y(0)
            Else
                ' Each of the Np vertex pairs becomes one grid row.
                For i = 0 To blk.b.Np - 1 : Grd_0301.Rows.Add(blk.b.x(i), blk.b.y(i)) : Next
            End If
            For i = 0 To 5 : tw(i).Text = blk.b.wt(i) : Next
        End If
    End Sub

    Private Sub Opt_0301_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Opt_0301.CheckedChanged, Opt_0302.CheckedChanged, Opt_0303.CheckedChanged
        ' Only the polygon uses the grid. Rectangle and Tp 4 use the two size boxes, and Txt_0306
        ' (kb) applies to Tp 4 alone.
        Grd_0301.Enabled = Opt_0301.Checked
        Txt_0304.Enabled = Not Opt_0301.Checked
        Txt_0305.Enabled = Not Opt_0301.Checked
        Txt_0306.Enabled = Opt_0303.Checked
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim tw() As TextBox = {Txt_0311, Txt_0312, Txt_0313, Txt_0314, Txt_0315, Txt_0316}
        Dim i As Integer
        If Opt_0303.Checked Then
            blk.a.Tp = 4
            blk.c.Nm = Trim(Txt_0301.Text)
            blk.c.Gx = Val(Txt_0302.Text) : blk.c.Gy = Val(Txt_0303.Text)
            blk.c.Bb = Val(Txt_0304.Text) : blk.c.Hh = Val(Txt_0305.Text) : blk.c.kb = Val(Txt_0306.Text)
            For i = 0 To 5 : blk.c.wt(i) = Val(tw(i).Text) : Next
        Else
            blk.a.Tp = IIf(Opt_0301.Checked, 0, 1)
            blk.b.Nm = Trim(Txt_0301.Text)
            blk.b.Gx = Val(Txt_0302.Text) : blk.b.Gy = Val(Txt_0303.Text)
            If blk.a.Tp = 1 Then
                blk.b.x(0) = Val(Txt_0304.Text) : blk.b.y(0) = Val(Txt_0305.Text)
            Else
                ' Np is recounted from the grid, skipping the blank new-entry row, so three filled
                ' rows give Np 3 with vertices in x(0) to x(2).
                blk.b.Np = 0
                For Each r As DataGridViewRow In Grd_0301.Rows
                    If Not r.IsNewRow Then
                        ' CStr of an empty cell gives an empty string, which Val reads as 0.
                        blk.b.x(blk.b.Np) = Val(CStr(r.Cells(0).Value))
                        blk.b.y(blk.b.Np) = Val(CStr(r.Cells(1).Value))
                        blk.b.Np = blk.b.Np + 1
                    End If
                Next
            End If
            For i = 0 To 5 : blk.b.wt(i) = Val(tw(i).Text) : Next
        End If
        ' The copy holds its own cloned arrays, so the slot stops sharing arrays with any earlier
        ' block value.
        cbdy.bl(body_no) = blk
        ' A new block is labelled with its slot number and drawn as Chr(65 + n Mod 26), so slot 2
        ' appears as C.
        If md = 0 Then Blk_Name(body_no) = body_no
        ' blk_point and blk_mid_pnt take only the slot index, so they run after the block is
        ' stored in cbdy.bl(body_no).
        Call blk_point(body_no)
        Call blk_mid_pnt(body_no)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
