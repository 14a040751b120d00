''' <summary>
''' Edits the improved-ground body, held as one block in cbdy, together with the ckjb dimensions.
''' Load picks the first Tp 6/7 block, or failing that the first Tp -1 slot, and fills the boxes
''' from its b group and from ckjb. OK writes name, position, weights and either the rectangle size
''' (Tp 7) or the grid vertices (Tp 6) straight into cbdy.bl(no), then copies seven ckjb values. It
''' then runs blk_point, blk_mid_pnt and kjb_set in that order, so ckjb's outline follows the new
''' shape. kjb_set takes the bounding box of the points of every Tp 6/7 block.
''' </summary>
Public Class Dialog8
    ''' <summary>
    ''' 改良体のブロック番号。Tp 6/7 の最初のブロック、無ければ最初の空きブロック (新規)。
    ''' 画面の値が作業用の写しで、OK の時だけ cbdy と ckjb に書き込む。
    ''' </summary>
    Dim no As Integer
    ''' <summary>
    ''' The six weight boxes, in wt order, are filled on Load and read by OK.
    ''' </summary>
    Dim wtb() As TextBox

    Private Sub Dialog8_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        wtb = New TextBox() {Txt_0806, Txt_0807, Txt_0808, Txt_0809, Txt_0810, Txt_0811}

        '   改良体のブロックを探す
        no = -1
        ' Only the first Tp 6 or 7 block found is edited.
        For i = 0 To M_BLK - 1
            If cbdy.bl(i).a.Tp = 6 Or cbdy.bl(i).a.Tp = 7 Then
                no = i
                Exit For
            End If
        Next
        '   無ければ最初の空きブロック
        If no = -1 Then
            For i = 0 To M_BLK - 1
                If cbdy.bl(i).a.Tp = -1 Then
                    no = i
                    Exit For
                End If
            Next
        End If
        ' With no slot left, Load sets Cancel and skips the filling. A DialogResult set during
        ' Load closes a modal form before it shows.
        If no = -1 Then
            MessageBox.Show("ﾌﾞﾛｯｸ数が最大値(" & Str(M_BLK) & ")に達しています。" & "これ以上の追加はできません。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Exit Sub
        End If

        '   壁式改良 (cinf.Tp = 1) は矩形のみ (savefile が多角形を受け付けない)
        Opt_0802.Enabled = (cinf.Tp <> 1)
        Gpb_0803.Enabled = (cinf.Tp = 1)

        With cbdy.bl(no).b
            ' Tp 6 (polygon) checks Opt_0802 and lists its vertices to three decimals. Tp 7 or a
            ' new slot checks the rectangle option.
            If cbdy.bl(no).a.Tp = 6 Then
                Opt_0802.Checked = True
                For i = 0 To .Np - 1
                    Grd_0801.Rows.Add(Format(.x(i), "###0.000"), Format(.y(i), "###0.000"))
                Next
            Else
                Opt_0801.Checked = True
            End If
            If cbdy.bl(no).a.Tp = 7 Then
                Txt_0804.Text = Format(.x(0), "###0.000")
                Txt_0805.Text = Format(.y(0), "###0.000")
            End If
            ' A new slot leaves name, position and weights as designed.
            If cbdy.bl(no).a.Tp <> -1 Then
                Txt_0801.Text = .Nm
                Txt_0802.Text = Format(.Gx, "###0.000")
                Txt_0803.Text = Format(.Gy, "###0.000")
                For i = 0 To 5
                    wtb(i).Text = Format(.wt(i), "###0.000")
                Next
            End If
        End With

        Txt_0812.Text = Format(ckjb.Bl1, "###0.000")
        Txt_0813.Text = Format(ckjb.bs, "###0.000")
        Txt_0814.Text = Format(ckjb.ds, "###0.000")
        Txt_0815.Text = Format(ckjb.Bl2, "###0.000")
        Txt_0816.Text = Format(ckjb.ls, "###0.000")
        Txt_0817.Text = Format(ckjb.ll, "###0.000")
        Txt_0818.Text = Format(ckjb.Dl, "###0.000")
    End Sub

    Private Sub Opt_0801_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Opt_0801.CheckedChanged
        '   矩形は幅・高さ、多角形は頂点の表
        Txt_0804.Enabled = Opt_0801.Checked
        Txt_0805.Enabled = Opt_0801.Checked
        Grd_0801.Enabled = Not Opt_0801.Checked
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim i As Integer

        '   新しい改良体のブロック名
        If cbdy.bl(no).a.Tp = -1 Then Blk_Name(no) = no
        ' The With block writes straight into the slot, so OK has no separate copy to discard.
        With cbdy.bl(no).b
            .Nm = Trim(Txt_0801.Text)
            .Gx = Val(Txt_0802.Text)
            .Gy = Val(Txt_0803.Text)
            For i = 0 To 5
                .wt(i) = Val(wtb(i).Text)
            Next
            If Opt_0801.Checked Then
                '   矩形: Gx, Gy 左下, x(0) 幅, y(0) 高さ
                cbdy.bl(no).a.Tp = 7
                .x(0) = Val(Txt_0804.Text)
                .y(0) = Val(Txt_0805.Text)
            Else
                '   多角形: Gx, Gy からの頂点
                cbdy.bl(no).a.Tp = 6
                ' Np is recounted from the grid. The blank new-entry row is skipped, and an empty
                ' cell reads as 0.
                .Np = 0
                For Each r As DataGridViewRow In Grd_0801.Rows
                    If Not r.IsNewRow Then
                        .x(.Np) = Val("" & r.Cells(0).Value)
                        .y(.Np) = Val("" & r.Cells(1).Value)
                        .Np = .Np + 1
                    End If
                Next
            End If
        End With

        ckjb.Bl1 = Val(Txt_0812.Text)
        ckjb.bs = Val(Txt_0813.Text)
        ckjb.ds = Val(Txt_0814.Text)
        ckjb.Bl2 = Val(Txt_0815.Text)
        ckjb.ls = Val(Txt_0816.Text)
        ckjb.ll = Val(Txt_0817.Text)
        ckjb.Dl = Val(Txt_0818.Text)

        ' blk_point and blk_mid_pnt run first, and kjb_set after them reads every Tp 6/7 block.
        Call blk_point(no)
        Call blk_mid_pnt(no)
        Call kjb_set()

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' ckjb の前面位置 x・幅 b・下端 d・上端 y を改良体 (Tp 6/7) の外形に合わせる。
    ''' 改良体を変更・移動した後 (blk_point の後) に呼ぶ。
    ''' </summary>
    Friend Shared Sub kjb_set()
        Dim i, ip, pst, ped As Integer
        Dim wx, wy, x1, x2, y1, y2 As Double
        ' These start values are replaced by the first point found, because each point can only
        ' lower x1 and y1 and raise x2 and y2.
        x1 = 9999 : x2 = -9999 : y1 = 9999 : y2 = -9999
        For i = 0 To M_BLK - 1
            If cbdy.bl(i).a.Tp = 6 Or cbdy.bl(i).a.Tp = 7 Then
                Call cal_blk_sted(i, pst, ped)
                For ip = pst To ped - 1
                    Call cal_blk_zahyo(i, ip, wx, wy)
                    ' Points at 9999 are left out of the outline.
                    If wx <> 9999 And wy <> 9999 Then
                        x1 = Math.Min(x1, wx) : x2 = Math.Max(x2, wx)
                        y1 = Math.Min(y1, wy) : y2 = Math.Max(y2, wy)
                    End If
                Next
            End If
        Next
        ' x1 <= x2 holds only after at least one point is found, so with none, ckjb keeps its old
        ' values. Points (0, -10), (5, -10), (5, -2) and (0, -2) give x 0, b 5, d -10 and y -2.
        If x1 <= x2 Then
            ckjb.x = x1
            ckjb.b = x2 - x1
            ckjb.d = y1
            ckjb.y = y2
        End If
    End Sub
End Class
